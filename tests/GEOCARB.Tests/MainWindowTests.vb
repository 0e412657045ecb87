Imports System.IO

Public Class MainWindowTests

    <Fact>
    Sub StartLoadsTablesAndDrawsBothCharts()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   Assert.True(form.Visible)
                   Assert.DoesNotContain("ERROR", form.TextBox1.Text)
                   Assert.Equal("3", form.TextBox4.Text)
                   Assert.Equal("2", form.TextBox5.Text)
                   Assert.Equal("6", form.TextBox6.Text)
                   Using picture As New Bitmap(form.Chart1.Width, form.Chart1.Height)
                       form.Chart1.DrawToBitmap(picture, New Rectangle(0, 0, picture.Width, picture.Height))
                   End Using
                   Assert.True(form.Chart2.Visible)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub SaveGraphWritesJpegPdfAndWmf()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.jpg")}, Sub() form.AsJPEGFileToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.pdf")}, Sub() form.AsPDFFileToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.wmf")}, Sub() form.AsWmFFilevectorToolStripMenuItem.PerformClick())
                   form.Close()
               End Sub)
        Using picture = Image.FromFile(Path.Combine(folder, "g.jpg"))
            Assert.True(picture.Height > 400)
        End Using
        Assert.StartsWith("%PDF-1.4", File.ReadAllText(Path.Combine(folder, "g.pdf")))
        Assert.Equal(&H9AC6CDD7UI, BitConverter.ToUInt32(File.ReadAllBytes(Path.Combine(folder, "g.wmf")), 0))
    End Sub

End Class
