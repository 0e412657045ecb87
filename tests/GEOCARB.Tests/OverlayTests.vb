Imports System.IO
Imports dotnetCHARTING.WinForms
Imports GEOCARB_NET2023.OPENSAVE

''' <summary>
''' Each test ticks an overlay box and reads back the series that was drawn. Every box is unticked
''' afterwards, so SeriesCollection(0) always refers to the overlay just added.
''' </summary>
Public Class OverlayTests

    <Fact>
    Sub EachLibraryModelIsDrawnInItsColourAndRemovedWhenUnticked()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' A replot of the last run first: it must not leave its black on the curves after it.
                   form.Button1.PerformClick()
                   ' Unticking, retiking and unticking the model again replots the last run and
                   ' then removes it, leaving Chart1 empty for the overlays below.
                   form.CheckMODEL.Checked = False
                   form.CheckMODEL.Checked = True
                   form.CheckMODEL.Checked = False
                   ' Each tuple is a checkbox, the colour its curve must take and its marker type.
                   ' Two models can share a colour and differ only by marker, such as COPSE and
                   ' COPSEH.
                   For Each model In {(form.CheckCOPSE, Color.Red, ElementMarkerType.BoxCross), (form.CheckCOPSEH, Color.Red, ElementMarkerType.Circle),
                                      (form.CheckGEOCLIM, Color.Green, ElementMarkerType.BoxCross), (form.CheckSION, Color.Brown, ElementMarkerType.UpTriangle),
                                      (form.CheckM21, Color.DimGray, ElementMarkerType.UpTriangle), (form.CheckRoyer, Color.DarkGray, ElementMarkerType.Diamond)}
                       model.Item1.Checked = True
                       Dim curve As Series = form.Chart1.SeriesCollection(0)
                       Assert.Equal(model.Item2, curve.DefaultElement.Color)
                       Assert.Equal(model.Item3, curve.DefaultElement.Marker.Type)
                       ' A library curve is expected to have as many points as the model run has
                       ' output rows.
                       Assert.Equal(GEOCARB_OUT_Lines, curve.Elements.Count)
                       model.Item1.Checked = False
                       Assert.Empty(form.Chart1.SeriesCollection)
                   Next
                   ' M12 has no O2 bounds, so its O2 points carry no bars from Royer's drawn before it.
                   form.CheckRoyer.Checked = True
                   form.CheckM21.Checked = True
                   ' Every sub-value offset on the M12 O2 points must be zero. A non-zero offset
                   ' would mean bars left over from the Royer series drawn before it.
                   Assert.All(form.Chart2.SeriesCollection(0).Elements, Sub(point) Assert.All(point.SubValues, Sub(bar) Assert.Equal(0.0, bar.Offset)))
                   form.CheckRoyer.Checked = False
                   form.CheckM21.Checked = False
                   form.BernerToolStripMenuItem.PerformClick()
                   ' The Berner menu item plots Library_CO2_O2(1, 2) as the first Chart1 point.
                   Assert.Equal(Library_CO2_O2(1, 2), form.Chart1.SeriesCollection(0).Elements(0).YValue)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub EachProxyIsDrawnInItsColourAndBinErrorRescalesTheBinnedBars()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   ' Each proxy box is ticked and then unticked, so at any time only its own
                   ' points are on Chart1.
                   For Each proxy In {(form.CheckLOESS, Color.LightBlue), (form.CheckRunningMean, Color.Magenta), (form.CheckPaleosols, Color.Orange),
                                      (form.CheckStomata, Color.Blue), (form.CheckLiverworts, Color.Yellow), (form.CheckAlkenones, Color.Green),
                                      (form.CheckBoron, Color.Black), (form.CheckPlankton, Color.White)}
                       proxy.Item1.Checked = True
                       Dim points As Series = form.Chart1.SeriesCollection(0)
                       Assert.Equal(proxy.Item2, points.DefaultElement.Color)
                       Assert.NotEmpty(points.Elements)
                       proxy.Item1.Checked = False
                   Next
                   ' Foster's means: the bar runs from the file's low to its high.
                   Dim means As String() = File.ReadAllLines(Path.Combine(gm_pat, "Proxies", "CO2_Proxy_Means_Foster2017.csv"))(1).Split(","c)
                   form.CheckLOESS.Checked = True
                   Dim mean = form.Chart1.SeriesCollection(0).Elements(0)
                   Assert.Equal(Val(means(3)), mean.YValue + mean.SubValues(0).Offset, 6)
                   Assert.Equal(Val(means(2)), mean.YValue + mean.SubValues(1).Offset, 6)
                   form.CheckLOESS.Checked = False
                   Dim binned As String() = File.ReadAllLines(Path.Combine(gm_pat, "Proxies", "Royer2018_VC_PP_Binned10_CO2.csv"))(1).Split(","c)
                   form.CheckRunningMean.Checked = True
                   ' Without BinError, the bar half-width is 1.96 × field 2 / √field 3. For
                   ' example, 100 and 4 give 98.
                   Assert.Equal(Val(binned(2)) / Math.Sqrt(Val(binned(3))) * 1.96, form.Chart1.SeriesCollection(0).Elements(0).SubValues(0).Offset, 6)
                   form.BinError.Checked = True
                   ' With BinError ticked, the division by √n is dropped, so the same example
                   ' gives 196.
                   Assert.Equal(Val(binned(2)) * 1.96, form.Chart1.SeriesCollection(0).Elements(0).SubValues(0).Offset, 6)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub TheGlacialThresholdLineFollowsTheSensitivity()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   form.CheckRoyer.Checked = True
                   form.CheckBox3.Checked = True
                   ' A higher sensitivity picks a lower threshold column: 3 uses column 4, 4.5
                   ' uses column 3 and 6 uses column 2.
                   For Each choice In {(3D, 4), (4.5D, 3), (6D, 2)}
                       form.NumericUpDown1.Value = choice.Item1
                       ' The threshold line is the last series, drawn after the Royer overlay.
                       Dim line As Series = form.Chart1.SeriesCollection(form.Chart1.SeriesCollection.Count - 1)
                       Assert.Equal(Color.DeepSkyBlue, line.DefaultElement.Color)
                       Assert.Equal(Glacial_N, line.Elements.Count)
                       Assert.Equal(Glacial_Threshold(choice.Item2, 1), line.Elements(0).YValue)
                   Next
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub UpperChartShowsTemperatureOrOxygenAndTheAxesFollowTheBoxes()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   form.Button1.PerformClick()
                   form.RadioTemp.Checked = True
                   ' In temperature mode, Chart2 holds two series with a 50° axis maximum: a blue
                   ' SST curve whose points carry two sub-values, then the GAT curve.
                   Assert.Equal("SST-GAT Temperature (degrees)", form.Chart2.YAxis.Label.Text)
                   Assert.Equal(50.0, form.Chart2.YAxis.Maximum)
                   Assert.Equal(2, form.Chart2.SeriesCollection.Count)
                   Assert.Equal(Color.Blue, form.Chart2.SeriesCollection(0).DefaultElement.Color)
                   Assert.Equal(SST_Temp(1), form.Chart2.SeriesCollection(0).Elements(0).YValue)
                   Assert.Equal(2, form.Chart2.SeriesCollection(0).Elements(0).SubValues.Count)
                   Assert.Equal(GAT_Temp(1), form.Chart2.SeriesCollection(1).Elements(0).YValue)
                   form.RadioOxygen.Checked = True
                   Assert.Equal("Atmospheric Oxygen (percent)", form.Chart2.YAxis.Label.Text)
                   Assert.Equal(35.0, form.Chart2.YAxis.Maximum)
                   Assert.Equal(GeoO2(1), form.Chart2.SeriesCollection(0).Elements(0).YValue)
                   ' TextBox2 sets Chart1's Y maximum. TextBox3 sets the X minimum of both charts,
                   ' negated, because ages are plotted as negative values.
                   form.TextBox2.Text = "3000"
                   form.TextBox3.Text = "300"
                   Assert.Equal(3000.0, form.Chart1.YAxis.Maximum)
                   Assert.Equal(-300.0, form.Chart1.XAxis.Minimum)
                   Assert.Equal(-300.0, form.Chart2.XAxis.Minimum)
                   form.Close()
               End Sub)
    End Sub

    <Fact>
    Sub LastModelRunIsReplotted()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   form.Button1.PerformClick()
                   form.CheckMODEL.Checked = False
                   Assert.Empty(form.Chart1.SeriesCollection)
                   ' Retiking CheckMODEL redraws the last run from LastCO2 and Last02: 58 CO2
                   ' points on Chart1 and O2 on Chart2.
                   form.CheckMODEL.Checked = True
                   Assert.Equal(58, form.Chart1.SeriesCollection(0).Elements.Count)
                   Assert.Equal(LastCO2(1), form.Chart1.SeriesCollection(0).Elements(0).YValue)
                   Assert.Equal(Last02(1), form.Chart2.SeriesCollection(0).Elements(0).YValue)
                   form.Close()
               End Sub)
    End Sub

End Class
