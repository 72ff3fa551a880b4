Imports System.Drawing
Imports System.Windows.Forms

Namespace AppFramework.Settings

    ''' <summary>
    ''' The program's registered forms (App.Forms). Unless told otherwise, a registered form's window
    ''' bounds are kept with the app's data when it closes and put back when it is registered again.
    ''' </summary>
    Public Class AppForms

        <Flags>
        Public Enum RegisterFormOptions
            None = 0
            ''' <summary>
            ''' Other forms of the same type may stay registered; without it a form registered
            ''' again of the same type takes the earlier one's place.
            ''' </summary>
            AllowMultiple = 1
            ''' <summary>
            ''' When this form closes, all other registered forms are closed first.
            ''' </summary>
            CloseAfterAll = 2
            ''' <summary>
            ''' Closing by the user hides the form instead.
            ''' </summary>
            HideOnClosing = 4
            ''' <summary>
            ''' The framework never closes (and so disposes) the form when it closes the others; it
            ''' hides it and the program decides when it goes.
            ''' </summary>
            DoNotDisposeOnClosing = 8
            ''' <summary>
            ''' The form's window bounds are neither kept nor put back.
            ''' </summary>
            DoNotSaveSettings = 16
            ''' <summary>
            ''' A form that lies outside every screen is moved back onto the primary screen.
            ''' </summary>
            RestoreWindowBoundsIfNecessary = 32
        End Enum

        Private ReadOnly _data As AppData
        Private ReadOnly _registered As New Dictionary(Of Form, RegisterFormOptions)
        Private _closingAll As Boolean

        Friend Sub New(ByVal data As AppData)
            _data = data
        End Sub

        Public Sub Register(ByVal form As Form, ByVal options As RegisterFormOptions)
            If _registered.ContainsKey(form) Then Unregister(form)
            If (options And RegisterFormOptions.AllowMultiple) = 0 Then
                For Each other As Form In _registered.Keys.Where(Function(f) f.GetType() Is form.GetType()).ToList()
                    Unregister(other)
                Next
            End If
            _registered.Add(form, options)

            Dim saved As AppData.WindowBounds = Nothing
            If (options And RegisterFormOptions.DoNotSaveSettings) = 0 AndAlso _data.Windows.TryGetValue(Key(form), saved) Then
                form.StartPosition = FormStartPosition.Manual
                form.Bounds = New Rectangle(saved.X, saved.Y, saved.Width, saved.Height)
                If saved.Maximized Then form.WindowState = FormWindowState.Maximized
            End If
            If (options And RegisterFormOptions.RestoreWindowBoundsIfNecessary) <> 0 AndAlso
               Not Screen.AllScreens.Any(Function(s) s.WorkingArea.IntersectsWith(form.Bounds)) Then
                form.StartPosition = FormStartPosition.Manual
                form.Location = Screen.PrimaryScreen.WorkingArea.Location
            End If

            AddHandler form.FormClosing, AddressOf Form_FormClosing
            AddHandler form.FormClosed, AddressOf Form_FormClosed
        End Sub

        Private Sub Unregister(ByVal form As Form)
            RemoveHandler form.FormClosing, AddressOf Form_FormClosing
            RemoveHandler form.FormClosed, AddressOf Form_FormClosed
            _registered.Remove(form)
        End Sub

        Private Shared Function Key(ByVal form As Form) As String
            Return form.GetType().FullName
        End Function

        Private Function Has(ByVal form As Form, ByVal options As RegisterFormOptions) As Boolean
            Dim registered As RegisterFormOptions
            Return _registered.TryGetValue(form, registered) AndAlso (registered And options) <> 0
        End Function

        Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            Dim form = DirectCast(sender, Form)
            If Not _closingAll AndAlso e.CloseReason = CloseReason.UserClosing AndAlso Has(form, RegisterFormOptions.HideOnClosing) Then
                e.Cancel = True
                form.Hide()
                Return
            End If
            If e.Cancel OrElse Not Has(form, RegisterFormOptions.CloseAfterAll) Then Return
            _closingAll = True
            Try
                For Each other As Form In _registered.Keys.Where(Function(f) f IsNot form).ToList()
                    If Has(other, RegisterFormOptions.DoNotDisposeOnClosing) Then other.Hide() Else other.Close()
                Next
            Finally
                _closingAll = False
            End Try
        End Sub

        Private Sub Form_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            Dim form = DirectCast(sender, Form)
            If Not Has(form, RegisterFormOptions.DoNotSaveSettings) AndAlso form.WindowState <> FormWindowState.Minimized Then
                Dim bounds As Rectangle = If(form.WindowState = FormWindowState.Normal, form.Bounds, form.RestoreBounds)
                _data.Windows(Key(form)) = New AppData.WindowBounds With {
                    .X = bounds.X, .Y = bounds.Y, .Width = bounds.Width, .Height = bounds.Height,
                    .Maximized = form.WindowState = FormWindowState.Maximized}
            End If
            Unregister(form)
        End Sub

    End Class

End Namespace
