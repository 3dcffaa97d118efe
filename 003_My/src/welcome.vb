Namespace RodKBCustomizer
    ''' <summary>
    ''' Makes and edits the custom layouts that Rodali's custom mode reads: Rodali Layouts/name.kblt,
    ''' a DataSet XML file with one table and a row per key, Roman_char (the Latin key) and
    ''' Assamese_char (the text that key types).
    ''' </summary>
    Public Class welcome

        ' Relative, as Rodali reads it: both programs run from the folder that holds Rodali Layouts.
        Function layout_path() As String
            Return "Rodali Layouts/" & TextBox1.Text & ".kblt"
        End Function

        Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
            If IO.File.Exists(layout_path()) Then
                Dim ds As New DataSet
                ds.ReadXml(layout_path())
                DataGridView1.Rows.Clear()
                For Each r As DataRow In ds.Tables(0).Rows
                    DataGridView1.Rows.Add(r("Roman_char"), r("Assamese_char"))
                Next
            End If
        End Sub

        Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
            If TextBox1.Text.Trim = "" Then
                MsgBox("Please enter a name for the layout", MsgBoxStyle.Exclamation)
                Return
            End If
            ' Commits the cell being edited before the rows are read.
            DataGridView1.EndEdit()
            Dim ds As New DataSet
            Dim t As DataTable = ds.Tables.Add("Layout")
            t.Columns.Add("Roman_char")
            t.Columns.Add("Assamese_char")
            For Each r As DataGridViewRow In DataGridView1.Rows
                If Not r.IsNewRow Then t.Rows.Add(r.Cells(0).Value, r.Cells(1).Value)
            Next
            ' The schema is written too, so a layout with no rows still reads back as one table.
            ds.WriteXml(layout_path(), XmlWriteMode.WriteSchema)
        End Sub
    End Class
End Namespace
