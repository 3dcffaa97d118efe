''' <summary>
''' The active custom layout: the rows of main.dv, Roman_char and Assamese_char, read only.
''' </summary>
Public Class customLayout
    Private Sub customLayout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = main.dv
    End Sub
End Class
