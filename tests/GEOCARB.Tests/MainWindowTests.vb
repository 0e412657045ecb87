Imports System.IO

Public Class MainWindowTests

    <Fact>
    Sub StartLoadsTablesAndDrawsBothCharts()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   Assert.True(form.Visible)
                   Assert.DoesNotContain("ERROR", form.TextBox1.Text)
                   ' Start is expected to fill TextBox4, TextBox5 and TextBox6 with 3, 2 and 6.
                   Assert.Equal("3", form.TextBox4.Text)
                   Assert.Equal("2", form.TextBox5.Text)
                   Assert.Equal("6", form.TextBox6.Text)
                   Using picture As New Bitmap(form.Chart1.Width, form.Chart1.Height)
                       ' Drawing the chart into a bitmap makes it render off screen, so a drawing
                       ' error would throw here.
                       form.Chart1.DrawToBitmap(picture, New Rectangle(0, 0, picture.Width, picture.Height))
                   End Using
                   Assert.True(form.Chart2.Visible)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub SaveGraphWritesJpegPdfAndWmf()
        ' A fresh random folder under the temp path, so that files left by earlier runs cannot
        ' satisfy the checks.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' Each save menu is given a path in that folder. The files are checked only
                   ' after the window closes.
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.jpg")}, Sub() form.AsJPEGFileToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.pdf")}, Sub() form.AsPDFFileToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "g.wmf")}, Sub() form.AsWmFFilevectorToolStripMenuItem.PerformClick())
                   form.Close()
               End Sub)
        Using picture = Image.FromFile(Path.Combine(folder, "g.jpg"))
            Assert.True(picture.Height > 400)
        End Using
        Assert.StartsWith("%PDF-1.4", File.ReadAllText(Path.Combine(folder, "g.pdf")))
        ' The first four bytes, read as a little-endian UInt32, must equal this fixed header
        ' value.
        Assert.Equal(&H9AC6CDD7UI, BitConverter.ToUInt32(File.ReadAllBytes(Path.Combine(folder, "g.wmf")), 0))
    End Sub

    <Fact>
    Sub ExportAndSavesWriteTheWorkingFilesTheWindowAndThePlottedData()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' The marker file and the deleted output set up the first export. With no model
                   ' output yet, that export must leave the folder's arrays file reading
                   ' "earlier".
                   File.WriteAllText(Path.Combine(folder, "GEOCARB_input_arrays.csv"), "earlier")
                   File.Delete(Path.Combine(GEOCARB_NET2023.OPENSAVE.gm_pat, "GEOCARB_output.csv"))
                   form.FolderBrowserDialog1.SelectedPath = folder
                   UI.Answer(New List(Of Object) From {DialogResult.OK}, Sub() form.ExportToExcelToolStripMenuItem.PerformClick())
                   Assert.Equal("earlier", File.ReadAllText(Path.Combine(folder, "GEOCARB_input_arrays.csv")))
                   form.Button1.PerformClick()
                   ' After a run, the export takes two OK replies and must copy all three working
                   ' files into the folder.
                   UI.Answer(New List(Of Object) From {DialogResult.OK, DialogResult.OK}, Sub() form.ExportToExcelToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "w.bmp")}, Sub() form.SaveToBitmapToolStripMenuItem.PerformClick())
                   UI.Answer(New List(Of Object) From {Path.Combine(folder, "p.csv")}, Sub() form.SaveAllPlottedDataToExcelToolStripMenuItem.PerformClick())
                   For Each name In {"GEOCARB_input_arrays.csv", "GEOCARB_input_summaries.csv", "GEOCARB_output.csv"}
                       Assert.Equal(File.ReadAllText(Path.Combine(GEOCARB_NET2023.OPENSAVE.gm_pat, name)), File.ReadAllText(Path.Combine(folder, name)))
                   Next
                   Using picture = Image.FromFile(Path.Combine(folder, "w.bmp"))
                       Assert.Equal(form.Width, picture.Width)
                   End Using
                   Dim plotted As String() = File.ReadAllLines(Path.Combine(folder, "p.csv"))
                   Dim points As Integer = 0
                   For Each chart In {form.Chart1, form.Chart2}
                       points += chart.SeriesCollection.Sum(Function(s) s.Elements.Count)
                   Next
                   ' p.csv holds one header line plus one line for each point of every series in
                   ' both charts.
                   Assert.Equal(points + 1, plotted.Length)
                   ' The first data line starts with Chart1, 1, 570, the first GeoCO2 value and 0.
                   Assert.StartsWith("Chart1,1,570," & GEOCARB_NET2023.OPENSAVE.GeoCO2(1).ToString & ",0,", plotted(1))
                   form.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Mono 6.8 hands a document to no default program: Process.Start throws "Access denied" for a
    ''' file that exists and "Cannot find the specified file" for one that does not.
    ''' </summary>
    Private Shared Sub AssertOpensAnExistingFile(ByVal item As ToolStripMenuItem)
        Try
            ' Any other Win32Exception, or none at all, counts as the file having been found.
            item.PerformClick()
        Catch ex As System.ComponentModel.Win32Exception
            Assert.NotEqual("Cannot find the specified file", ex.Message)
        End Try
    End Sub

    <Fact>
    Sub OutputMapsAndHelpAreHandedToTheDefaultProgram()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' Deleting the output first makes opening it fail with the not-found message.
                   ' After a run, each of the five items must name an existing file.
                   File.Delete(Path.Combine(GEOCARB_NET2023.OPENSAVE.gm_pat, "GEOCARB_output.csv"))
                   Dim missing = Assert.Throws(Of System.ComponentModel.Win32Exception)(Sub() form.OpenModelOutputInEXCELToolStripMenuItem.PerformClick())
                   Assert.Equal("Cannot find the specified file", missing.Message)
                   form.Button1.PerformClick()
                   For Each item In {form.OpenModelOutputInEXCELToolStripMenuItem, form.MapsToolStripMenuItem, form.ChmDocumentationToolStripMenuItem,
                                     form.PDFToolStripMenuItem, form.AccompanyingPapertoComeToolStripMenuItem}
                       AssertOpensAnExistingFile(item)
                   Next
                   Assert.True(File.Exists(GEOCARB_NET2023.OPENSAVE.MapToShow))
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub EditAndConfigureOpenTheirDialogsAndExitCloses()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' Cleared so that the assertion below sees only these four openings, each
                   ' answered with Cancel.
                   UI.Opened.Clear()
                   For Each item In {form.InoutArraysToolStripMenuItem, form.UboutConstantsToolStripMenuItem, form.ErrorSettingToolStripMenuItem, form.ConfigureToolStripMenuItem}
                       UI.Answer(New List(Of Object) From {DialogResult.Cancel}, Sub() item.PerformClick())
                   Next
                   Assert.Equal({"GeoCarbIn", "GeoCarb_Constants", "SimpleErrors", "Configure"}, UI.Opened)
                   ' Exit must dispose the main window, not just hide it.
                   form.ExitToolStripMenuItem.PerformClick()
                   Assert.True(form.IsDisposed)
               End Sub)
    End Sub

End Class
