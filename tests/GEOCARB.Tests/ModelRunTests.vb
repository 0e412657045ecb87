Imports System.IO
Imports GEOCARB_NET2023.OPENSAVE

''' <summary>
''' Each test runs on the shared UI thread through UI.Run and opens the main window through
''' UI.MainWindow, which first copies the M12 library inputs over the working CSV files. Each test
''' therefore starts from the same inputs. The form is the program's default instance, so the module
''' values the tests set carry over from one test to the next.
''' </summary>
Public Class ModelRunTests

    ''' <summary>
    ''' The last series is taken because a run adds its curve after any series already on the chart.
    ''' An empty collection gives index -1, so this only suits a chart that has already been drawn.
    ''' </summary>
    Private Shared Function LastSeries(ByVal chart As dotnetCHARTING.WinForms.Chart) As dotnetCHARTING.WinForms.Series
        Return chart.SeriesCollection(chart.SeriesCollection.Count - 1)
    End Function

    <Fact>
    Sub RunModelDrawsCo2AndO2AndTheHirnantianIntervalChangesCo2()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   form.Button1.PerformClick()
                   ' The M12 inputs give 58 output rows. With index 1 at 570 Ma and 10 Myr steps,
                   ' 570 down to 0 is 57 steps, which makes 58 points.
                   Assert.Equal(58, GEOCARB_OUT_Lines)
                   ' Chart1 can hold other series, so the model curve is found by its 58 elements
                   ' rather than by its position.
                   Assert.Equal(58, form.Chart1.SeriesCollection.Find(Function(s) s.Elements.Count = 58).Elements.Count)
                   Assert.Equal(58, LastSeries(form.Chart2).Elements.Count)
                   ' Ages are plotted as negative X values, so the oldest row, 570 Ma, sits at
                   ' -570.
                   Assert.Equal(-570.0, LastSeries(form.Chart2).Elements(0).XValue)
                   ' Index 13 is 450 Ma (570 − 12×10), inside the Hirnantian window that is
                   ' switched on next. That is why its CO2 is kept for the later comparison.
                   Dim co2At450 As Double = GeoCO2(13)
                   Assert.Equal(450.0, GeoAge(13))
                   form.CheckBox6.Checked = True
                   form.Button1.PerformClick()
                   ' Ticking CheckBox6 must put the 440–450 Ma condition into the generated R
                   ' script, and must change the CO2 value at that age.
                   Assert.Contains("(t<=450 & t>=440)", File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_LastRun.R")))
                   Assert.NotEqual(co2At450, GeoCO2(13))
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub MonteCarloGivesBoundsAndPutsTheInputsBack()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' The working inputs are read before the run, so the test can check that the
                   ' Monte Carlo run leaves them exactly as they were.
                   Dim arrays As String = File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_arrays.csv"))
                   Dim summaries As String = File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_summaries.csv"))
                   form.MonteCarlo_RadioButton.Checked = True
                   form.Button1.PerformClick()
                   Assert.Contains("resampleN <- 10000", File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_LastRun.R")))
                   ' At row 30, each lower bound must be strictly below its model value and each
                   ' upper bound strictly above it.
                   Assert.True(GeoCO_025(30) < GeoCO2(30) AndAlso GeoCO2(30) < GeoCO_0975(30))
                   Assert.True(GeoO_025(30) < GeoO2(30) AndAlso GeoO2(30) < GeoO_0975(30))
                   Assert.Equal(arrays, File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_arrays.csv")))
                   Assert.Equal(summaries, File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_summaries.csv")))
                   ' Errors and MonteCarlo_RadioButton exclude each other, so ticking one clears
                   ' the other.
                   form.Errors.Checked = True
                   Assert.False(form.MonteCarlo_RadioButton.Checked)
                   form.Close()
               End Sub)
    End Sub

    ' The first five fields of each constants row: the ± error run writes the sensitivity boxes back
    ' into the file afterwards, with their own trailing fields.
    Private Shared Function Values(ByVal summaries As String) As String()
        ' Each line is split on plain commas, with no handling of quotes, and only the first five
        ' fields are kept. A line with fewer fields is kept whole. For example, "a,b,c,d,e,f"
        ' becomes "a,b,c,d,e".
        Return File.ReadAllLines(summaries).Select(Function(l) String.Join(",", l.Split(","c).Take(5))).ToArray()
    End Function

    <Fact>
    Sub ErrorRunWritesLowAndHighCo2AndPutsTheInputsBack()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   Dim arrays As String = File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_arrays.csv"))
                   Dim summaries As String() = Values(Path.Combine(gm_pat, "GEOCARB_input_summaries.csv"))
                   ' PercentageError is shared module state. It is set back to 4 at the end so
                   ' that later tests see the usual value.
                   PercentageError = 10
                   form.Errors.Checked = True
                   form.Button1.PerformClick()
                   Dim output As String() = File.ReadAllLines(Path.Combine(gm_pat, "GEOCARB_output.csv"))
                   Assert.StartsWith("Age (Ma),CO2 (ppm),LOW CO2 ,HIGH CO2", output(0))
                   ' output(0) is the header, so output(30) is the 30th data row, matching index
                   ' 30 of the Geo_ arrays.
                   Dim row As String() = output(30).Split(","c)
                   ' Val reads a leading number and gives 0 for text it cannot parse. A blank LOW
                   ' column would therefore still pass the first comparison whenever CO2 is
                   ' positive.
                   Assert.True(Val(row(2)) < Val(row(1)) AndAlso Val(row(1)) < Val(row(3)))
                   Assert.True(Geo_Errminus(30) > 0 AndAlso Geo_Errpluss(30) > 0)
                   Assert.Equal(arrays, File.ReadAllText(Path.Combine(gm_pat, "GEOCARB_input_arrays.csv")))
                   Assert.Equal(summaries, Values(Path.Combine(gm_pat, "GEOCARB_input_summaries.csv")))
                   form.Errors.Checked = False
                   PercentageError = 4
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub AWorkingFileHeldOpenStopsTheRun()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' The script is deleted first, so its absence afterwards shows that the run
                   ' stopped before it wrote a new one.
                   File.Delete(Path.Combine(gm_pat, "GEOCARB_LastRun.R"))
                   ' FileShare.None keeps any other open of the file from succeeding. The click
                   ' happens inside the Using block, so the lock lasts for the whole run.
                   Using held As New FileStream(Path.Combine(gm_pat, "GEOCARB_input_summaries.csv"), FileMode.Open, FileAccess.Read, FileShare.None)
                       form.Button1.PerformClick()
                   End Using
                   Assert.Contains("GEOCARB_input_summaries.csv  (Open in Excel?)", form.TextBox1.Text)
                   Assert.False(File.Exists(Path.Combine(gm_pat, "GEOCARB_LastRun.R")))
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub EachPresetCopiesItsInputsRunsAndShowsTheSensitivity()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   For Each preset In {(form.RoyerEtAl2014ToolStripMenuItem, "Royer2014"), (form.MarcillyEtAl2021M12ToolStripMenuItem, "M12"),
                                       (form.MarcillyEtAl2021M11ToolStripMenuItem, "M11"), (form.MarcillyEtAl2021M9ToolStripMenuItem, "M9"),
                                       (form.MyOwnToolStripMenuItem, "MyOwn"), (form.LatestModelToolStripMenuItem, "Latest")}
                       ' Deleting the output file means the 58-line check can only pass if this
                       ' preset's run wrote a fresh output file.
                       File.Delete(Path.Combine(gm_pat, "GEOCARB_output.csv"))
                       ' TextBox4 is set to 5 first, so the later "3" shows that the preset reset
                       ' the sensitivity box and did not just leave it as it was.
                       form.TextBox4.Text = "5"
                       preset.Item1.PerformClick()
                       For Each name In {"GEOCARB_input_arrays.csv", "GEOCARB_input_summaries.csv"}
                           Assert.Equal(File.ReadAllText(Path.Combine(gm_pat, "Library", preset.Item2, name)), File.ReadAllText(Path.Combine(gm_pat, name)))
                       Next
                       Assert.Equal(58, GEOCARB_OUT_Lines)
                       Assert.Equal("3", form.TextBox4.Text)
                       Assert.Equal("6", form.TextBox6.Text)
                   Next
                   ' The MyOwn summaries file is moved out of the way, and the Finally block puts
                   ' it back even if the click throws. With the file missing, the check after the
                   ' Try block expects the Latest inputs to be copied.
                   Dim away As String = Path.Combine(gm_pat, "Library", "MyOwn", "GEOCARB_input_summaries.csv")
                   File.Move(away, away & ".away")
                   Try
                       form.MyOwnToolStripMenuItem.PerformClick()
                   Finally
                       File.Move(away & ".away", away)
                   End Try
                   For Each name In {"GEOCARB_input_arrays.csv", "GEOCARB_input_summaries.csv"}
                       Assert.Equal(File.ReadAllText(Path.Combine(gm_pat, "Library", "Latest", name)), File.ReadAllText(Path.Combine(gm_pat, name)))
                   Next
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub SensitivityBoxesFallBackOnAnEmptyOrZeroEntry()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' An empty TextBox4 falls back to 3, and a zero in TextBox5 falls back to 2.
                   form.TextBox4.Text = ""
                   form.TextBox5.Text = "0"
                   Assert.Equal("3", form.TextBox4.Text)
                   Assert.Equal("2", form.TextBox5.Text)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub AnAgeWithNoRootIsReportedAsFailedAndAMissingOutputAsAnError()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   Dim arraysFile As String = Path.Combine(gm_pat, "GEOCARB_input_arrays.csv")
                   Dim lines As String() = File.ReadAllLines(arraysFile)
                   ' lines(0) is the header, so lines(28) is data row 28, which lines up with
                   ' GeoFailed(28). Field 29 is set to 1000, and field 0 holds the age that
                   ' appears in the failure message.
                   Dim row As String() = lines(28).Split(","c)
                   row(29) = "1000"
                   lines(28) = String.Join(",", row)
                   File.WriteAllLines(arraysFile, lines)
                   form.Button1.PerformClick()
                   Assert.Equal(1.0, GeoFailed(28))
                   Assert.Equal("Model or confidence enveloped failed at " & row(0) & " Ma", form.TextBox1.Text)

                   Dim launcher As String = Path.Combine(gm_pat, "RShell_GEOCARB.bat")
                   Dim original As String = File.ReadAllText(launcher)
                   ' The launcher is replaced by a shell script that exits at once. With the
                   ' output file deleted, the run then finds nothing to read. The original text is
                   ' restored in Finally.
                   File.WriteAllText(launcher, "#!/bin/sh" & vbLf & "exit 0" & vbLf)
                   File.Delete(Path.Combine(gm_pat, "GEOCARB_output.csv"))
                   Try
                       form.Button1.PerformClick()
                   Finally
                       File.WriteAllText(launcher, original)
                   End Try
                   Assert.Equal(0, GEOCARB_OUT_Lines)
                   Assert.StartsWith("ERROR READING: ", form.TextBox1.Text)
                   form.Close()
               End Sub)
    End Sub

End Class
