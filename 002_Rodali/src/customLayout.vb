''' <summary>
''' The custom layout that Keyboard Settings chose: the rows of its file, Roman_char and
''' Assamese_char, read as main reads them, read only.
''' </summary>
Public Class customLayout
    Private Sub customLayout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Using xmlFile As Xml.XmlReader = Xml.XmlReader.Create("Rodali Layouts/" & My.Settings.customlayout & ".kblt", New Xml.XmlReaderSettings())
            ds.ReadXml(xmlFile)
        End Using
        DataGridView1.DataSource = ds.Tables(0)
    End Sub
End Class
