Namespace Enumerations
''' <summary>
''' Determines whether or not a caption has been highlighted or not
''' </summary>
Public Enum EnumReadFeed
    ''' <summary>
    ''' Values run 0 to 3 in this order, so an unset variable means Fade.
    ''' </summary>
    Fade
    Highlight
    Backlight
    Remove
End Enum
End Namespace
