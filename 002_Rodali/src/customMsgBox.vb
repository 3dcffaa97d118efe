''' <summary>
''' Shows a standard message box owned by a tiny topmost form, so the dialog appears in front of
''' other windows; the helper form is disposed afterwards and the button choice returned.
''' </summary>
Public Class customMsgBox

    Public Shared Function Show(title As String, message As String, buttons As MessageBoxButtons, icons As MessageBoxIcon) As DialogResult
        Dim frm As New Form
        frm.Size = New Size(1, 1)
        frm.StartPosition = FormStartPosition.Manual
        Dim rect As Rectangle = SystemInformation.VirtualScreen
        frm.Location = New Point(rect.Bottom + 10, rect.Right + 10)
        frm.Show()
        frm.Focus()
        frm.BringToFront()
        frm.TopMost = True
        Dim res As DialogResult = MessageBox.Show(frm, message, title, buttons, icons)
        frm.Dispose()
        Return res
    End Function
End Class
