' Option sets for where new items appear, how read feeds are marked, and how the window is placed.
Namespace Enumerations

    Public Enum NewestLocation
        Top
        Bottom
    End Enum

    Public Enum ReadFeedFlags
        Fade
        Highlight
        Backlight
        Remove
    End Enum

    Public Enum WindowPosition
        AlwaysOnTop
        FreeFloating
        PinToDesktop
    End Enum

End Namespace
