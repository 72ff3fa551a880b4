' Draws a circle outline using a pen of the given colour that is disposed once the circle is
' drawn.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Namespace Drawing
Public Class Shapes
    Public Shared Sub DrawCircle( _
    ByVal graphics As Graphics, _
    ByVal color As Color, _
        ByVal x As Integer, _
    ByVal y As Integer, _
    ByVal radius As Integer _
    )

        If graphics Is Nothing Then _
      Throw New System.ArgumentNullException("graphics", "graphics is null (Nothing in Visual Basic).")

        ' x and y are the bounding square's top-left corner, not the centre; e.g. radius 10 at
        ' (5,5) spans 5 to 25 on both axes.
        Dim r As Rectangle = New Rectangle()
        r.X = x
        r.Y = y
        r.Width = radius * 2
        r.Height = radius * 2

        Dim p As Pen = New Pen(color)
        graphics.DrawEllipse(p, r)
        p.Dispose()
    End Sub ' DrawCircle()
End Class

End Namespace
