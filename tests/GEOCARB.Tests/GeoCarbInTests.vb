Imports System.IO

Public Class GeoCarbInTests
    ''' <summary>
    ''' The working files sit next to the running program. Arrays is the input arrays file that the
    ''' editor loads and saves.
    ''' </summary>
    Private Shared ReadOnly Folder As String = My.Application.Info.DirectoryPath
    Private Shared ReadOnly Arrays As String = Path.Combine(Folder, "GEOCARB_input_arrays.csv")

    ''' <summary>Opens GeoCarbIn from the main window's Edit > Input Arrays and runs work on it.</summary>
    Private Shared Sub InEditor(ByVal work As Action(Of GeoCarbIn), ParamArray replies() As Object)
        UI.Run(Sub()
                   Dim main = UI.MainWindow()
                   Try
                       ' The main window is closed in Finally so that a failed assertion inside
                       ' work does not leave it open for the next test. The tests pass replies as
                       ' DialogResult values or as handlers that take the opened form, in the
                       ' order they expect them to be needed.
                       UI.InDialog(main.InoutArraysToolStripMenuItem, work, replies)
                   Finally
                       main.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Types text into a grid cell as a user does.</summary>
    Private Shared Sub Edit(ByVal f As GeoCarbIn, ByVal row As Integer, ByVal column As String, ByVal text As String)
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(row).Cells(column)
        ' BeginEdit, typing into EditingControl and EndEdit commit the text through the grid as a
        ' keyboard edit does. The form's handlers therefore copy it into GeoIN, as
        ' ExitAsksToSaveAnEditAndSavesOnlyOnYes checks.
        f.DataGridView1.BeginEdit(True)
        f.DataGridView1.EditingControl.Text = text
        f.DataGridView1.EndEdit()
    End Sub

    ''' <summary>Asserts that every column of the grid shows the same-named column of the file.</summary>
    Private Shared Sub Shows(ByVal f As GeoCarbIn, ByVal csv As String)
        ' The first line is the header. Each grid column finds its own field in it by name, and
        ' Val turns the text into a number for the comparison. A grid column missing from the
        ' header gives IndexOf -1, and indexing with it throws.
        Dim lines = File.ReadAllLines(csv).Select(Function(l) l.Split(","c)).ToArray()
        Assert.Equal(lines.Length - 1, f.DataGridView1.Rows.Count)
        For Each col As DataGridViewColumn In f.DataGridView1.Columns
            For r = 1 To lines.Length - 1
                Assert.Equal(Val(lines(r)(Array.IndexOf(lines(0), col.Name))), CDbl(f.DataGridView1.Rows(r - 1).Cells(col.Index).Value))
            Next
        Next
    End Sub

    ''' <summary>Asserts that GeoIN column index and the grid column name hold expected(row).</summary>
    Private Shared Sub Holds(ByVal f As GeoCarbIn, ByVal name As String, ByVal index As Integer, ByVal expected As Func(Of Integer, Double))
        ' GeoIN rows run from 1 to GeoIN_Lines while grid rows start at 0, hence j - 1. Both must
        ' hold expected(j), so a menu action has to update the array and the grid together.
        For j = 1 To GeoIN_Lines
            Assert.Equal(expected(j), GeoIN(index, j))
            Assert.Equal(expected(j), CDbl(f.DataGridView1.Rows(j - 1).Cells(name).Value))
        Next
    End Sub

    <Fact>
    Sub OpenShowsTheArraysAndDescribesThePickedSeries()
        InEditor(Sub(f)
            Assert.Equal(58, GeoIN_Lines)
            Shows(f, Arrays)
            For Each col As DataGridViewColumn In f.DataGridView1.Columns
                ' Every column shows two decimals except Age, d13C, d34S and fL, and only the
                ' columns ending in _G are blue.
                Assert.Equal(If({"Age", "d13C", "d34S", "fL"}.Contains(col.Name), "", "N2"), col.DefaultCellStyle.Format)
                Assert.Equal(col.Name.EndsWith("_G"), col.DefaultCellStyle.ForeColor = Color.Blue)
            Next
            Assert.Equal(16, f.ListBox1.Items.Count)
            f.ListBox1.SelectedItem = "30: fSR"
            Assert.StartsWith("Seafloor creation rate", f.TextBox1.Text)
        End Sub)
    End Sub

    <Fact>
    Sub ExitAsksToSaveAnEditAndSavesOnlyOnYes()
        Dim before = File.ReadAllText(Arrays)
        ' Runs the editor twice. Answering No first must leave the file text unchanged, and then
        ' Yes must write the edit.
        For Each reply In {DialogResult.No, DialogResult.Yes}
            InEditor(Sub(f)
                Edit(f, 0, "Sr", "95")
                ' The edit must reach GeoIN(2, 1) at once and set changeInputs to "yes".
                Assert.Equal({95.0, 1}, {GeoIN(2, 1), If(changeInputs = "yes", 1, 0)})
                f.ExitToolStripMenuItem.PerformClick()
            End Sub, reply)
            If reply = DialogResult.No Then Assert.Equal(before, File.ReadAllText(Arrays))
        Next
        Assert.Equal("95", File.ReadAllLines(Arrays)(1).Split(","c)(1))
    End Sub

    <Fact>
    Sub SaveWritesTheEditAndSaysWhere()
        Dim said As String = Nothing
        InEditor(Sub(f)
            Edit(f, 57, "fC", "0.5")
            Edit(f, 57, "Age", "2")
            f.SaveInputFileToolStripMenuItem.PerformClick()
            Assert.Equal("no", changeInputs)
        End Sub, Sub(box As Form)
            ' The message text is read from the box's non-public msgbox_text field by reflection
            ' before the box is closed.
            said = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
            box.Close()
        End Sub)
        Assert.Equal("Saved as " & gm_pat & "\GEOCARB_input_arrays.csv", said)
        Dim lines = File.ReadAllLines(Arrays)
        ' The file holds a header plus 58 rows of 33 fields each. Fields 1 and 32 of the last row,
        ' Age and fC, hold the two edits.
        Assert.Equal(59, lines.Length)
        Assert.All(lines, Sub(l) Assert.Equal(33, l.Split(","c).Length))
        Assert.Equal({"2", "0.5"}, lines(58).Split(","c).Where(Function(v, k) k = 0 Or k = 31))
    End Sub

    <Fact>
    Sub DrawShowsThePickedSeriesWithErrorBarsAndBands()
        InEditor(Sub(f)
            f.ListBox1.SelectedItem = "30: fSR"
            f.DrawToolStripMenuItem.PerformClick()
            Assert.True(f.Chart1.Visible)
            Dim first = f.Chart1.SeriesCollection.Single().Elements(0)
            ' The first point sits at x -570 with fSR's first value. Its two offsets, plus and
            ' minus GeoIN(31, 1), form its error bar.
            Assert.Equal({-570.0, GeoIN(30, 1), GeoIN(31, 1), -GeoIN(31, 1)}, {first.XValue, first.YValue}.Concat(first.SubValues.Select(Function(v) v.Offset)))
            Assert.Equal({"LPIA", "Hirnantian", "ECIA"}, f.Chart1.XAxis.Markers.Select(Function(m) m.Label.Text))
            ' With CheckBox1 cleared, picking fC adds a second series instead of replacing fSR.
            f.CheckBox1.Checked = False
            f.ListBox1.SelectedItem = "32: fC"
            Assert.Equal({"fSR", "fC"}, f.Chart1.SeriesCollection.Select(Function(s) s.Name))
            f.ListToolStripMenuItem.PerformClick()
            Assert.False(f.Chart1.Visible)
        End Sub)
    End Sub

    <Fact>
    Sub EachFSRReplacementWritesItsDegassingSeries()
        InEditor(Sub(f)
            ' Each menu item is paired with the degassing index it is expected to write into GeoIN
            ' index 30 and the fSR column. The fSR column then turns red.
            For Each pick In {(f.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem, 5),
                              (f.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem, 4),
                              (f.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem, 2),
                              (f.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem, 3)}
                pick.Item1.PerformClick()
                Holds(f, "fSR", 30, Function(j) degassing(pick.Item2, j))
                Assert.Equal(Color.Red, f.DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor)
            Next
        End Sub)
    End Sub

    <Fact>
    Sub EachVisibleWeatheringReplacementWritesFAAndItsSeries()
        InEditor(Sub(f)
            ' Every item writes Weather(2, j) into fA_G, GeoIN index 14. It also writes its own
            ' Weather series, 3 to 6 or 8 to 11, into fAw_fA_G, index 18.
            For Each pick In {(f.UpdateFAWfAToolStripMenuItem, 3), (f.UpdateFAw10fAWithAridCorrectionToolStripMenuItem, 4),
                              (f.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem, 5), (f.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem, 6),
                              (f.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem, 8), (f.FAw10fA2023OnMerdithReconstructionToolStripMenuItem, 9),
                              (f.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem, 10),
                              (f.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem, 11)}
                pick.Item1.PerformClick()
                Holds(f, "fA_G", 14, Function(j) Weather(2, j))
                Holds(f, "fAw_fA_G", 18, Function(j) Weather(pick.Item2, j))
                Assert.Equal(Color.Red, f.DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor)
            Next
        End Sub)
    End Sub

    <Fact>
    Sub BernerReplacementsCopyTheBernerColumns()
        InEditor(Sub(f)
            f.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.PerformClick()
            ' Each Berner series at GeoIN index n is copied to index n + 2: 12 goes into 14 (fA_G)
            ' and 21 into 23 (efD_G). The GEOG switch then copies 26 and 27 into 28 and 29.
            For Each pair In {(12, "fA_G"), (13, "efA_G"), (16, "fAw_fA_G"), (17, "efAw_fA_G"), (20, "fd_G"), (21, "efD_G")}
                Holds(f, pair.Item2, pair.Item1 + 2, Function(j) GeoIN(pair.Item1, j))
            Next
            f.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.PerformClick()
            Holds(f, "GEOG_G", 28, Function(j) GeoIN(26, j))
            Holds(f, "eGEOG_G", 29, Function(j) GeoIN(27, j))
        End Sub)
    End Sub

    <Fact>
    Sub UpdateD13CWritesTheIsotopeSeries()
        InEditor(Sub(f)
            f.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem.PerformClick()
            ' d13C, GeoIN index 4, takes d13_Value and turns red like the other replaced series.
            Holds(f, "d13C", 4, Function(j) d13_Value(j))
            Assert.Equal(Color.Red, f.DataGridView1.Columns("d13C").DefaultCellStyle.ForeColor)
        End Sub)
    End Sub

    <Fact>
    Sub EachRestoreCopiesItsLibraryPairAndReloads()
        InEditor(Sub(f)
            ' Each of the five restores copies both files from its Library folder byte for byte
            ' and reloads the grid from the new arrays file. The five OK replies give one for each
            ' restore.
            For Each pick In {(f.RoyerEtAl2018ToolStripMenuItem, "Royer2014"), (f.MarcillyEtAl2021MOdel12ToolStripMenuItem, "M12"),
                              (f.MarcillyEtAl2021Model11ToolStripMenuItem, "M11"), (f.MyOwnToolStripMenuItem, "MyOwn"), (f.LatestToolStripMenuItem, "Latest")}
                pick.Item1.PerformClick()
                For Each name In {"GEOCARB_input_arrays.csv", "GEOCARB_input_summaries.csv"}
                    Assert.Equal(File.ReadAllBytes(Path.Combine(Folder, "Library", pick.Item2, name)), File.ReadAllBytes(Path.Combine(Folder, name)))
                Next
                Shows(f, Arrays)
            Next
        End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK)
    End Sub

    <Fact>
    Sub RestoreFromAFolderWithoutSummariesKeepsTheWorkingFilesAndReloadsNothing()
        Dim away = Path.Combine(Folder, "Library", "Latest", "GEOCARB_input_summaries.csv")
        Dim kept = {Arrays, Path.Combine(Folder, "GEOCARB_input_summaries.csv")}
        Dim asked As Boolean = False
        ' Moving the Latest summaries aside leaves that folder without a summaries file. Finally
        ' moves it back so that later tests see the library whole.
        File.Move(away, away & ".away")
        Try
            InEditor(Sub(f)
                Dim before = kept.Select(Function(k) File.ReadAllBytes(k)).ToArray()
                ' A marker value: if the restore reloaded the arrays, GeoIN(30, 1) would no longer
                ' be 9.
                GeoIN(30, 1) = 9
                f.LatestToolStripMenuItem.PerformClick()
                Assert.Equal(before, kept.Select(Function(k) File.ReadAllBytes(k)).ToArray())
                Assert.Equal({58.0, 9.0}, {GeoIN_Lines, GeoIN(30, 1)})
            End Sub, Sub(box As Form)
                asked = True
                box.Close()
            End Sub)
        Finally
            File.Move(away & ".away", away)
        End Try
        Assert.False(asked)
    End Sub

    <Fact>
    Sub ColumnDialogSetsTickedSeriesToPresentDayAndExitChangesNothing()
        InEditor(Sub(f)
            ' The first opening ticks CheckBox11 and CheckBox10 and presses Button1, which sets
            ' fSR to 1 and GEOG_G to 0 in every row. The second opening ticks CheckBox1 but
            ' presses Button2, which must leave GeoIN unchanged.
            f.AUTOTESTToolStripMenuItem.PerformClick()
            Holds(f, "fSR", 30, Function(j) 1.0)
            Holds(f, "GEOG_G", 28, Function(j) 0.0)
            ' Clone copies the values, so the later comparison sees GeoIN as it was before the
            ' second opening.
            Dim before = CType(GeoIN.Clone(), Double(,))
            f.AUTOTESTToolStripMenuItem.PerformClick()
            Assert.Equal(before, GeoIN)
        End Sub, Sub(d As ChangeColumsInputFile)
            d.CheckBox11.Checked = True
            d.CheckBox10.Checked = True
            d.Button1.PerformClick()
        End Sub, Sub(d As ChangeColumsInputFile)
            d.CheckBox1.Checked = True
            d.Button2.PerformClick()
        End Sub)
    End Sub
End Class
