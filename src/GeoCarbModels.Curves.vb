' Runs an external batch model or loads a 22-column library table, then draws the results as chart
' series. Results go into shared 1-based Geo* arrays and the row count goes into
' GEOCARB_OUT_Lines. In the batch path, Run_same_model shells the batch file and then calls
' open_model, which parses GEOCARB_output.csv. In the library path, Open_CO2_O2_Library fills
' Library_CO2_O2 and OPEN_GEOCARB_LIBRARY then copies selected columns into the Geo* arrays.
' Draw_XY plots CO2 on Chart1, Draw_XY_Oxygen plots O2 or temperature on Chart2, and
' Draw_XY_Proxies plots proxy points on Chart1. Module-level flags such as Berner, Royer, MD12,
' SCION, GeoModelPlot and Calvelia choose the columns and the styling.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports dotnetCHARTING.WinForms
Imports System.Math

Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    Private Sub Run_same_model()
        ' The batch file is started with gm_pat as the current directory, so relative paths inside
        ' it resolve there.
        ChDir(gm_pat)
        Cursor.Current = Cursors.WaitCursor
        ' The last Shell argument is True, so Shell waits for the batch to exit. Because of that,
        ' GEOCARB_output.csv is complete before open_model reads it below.
        Shell(gm_pat & "\RShell_GEOCARB.bat", AppWinStyle.MinimizedFocus, True)
        Cursor.Current = Cursors.Arrow

        Call falsify()
        Call open_model()
    End Sub
    Private Sub open_model()
        Dim GEOCARB_OUT_FileNum As Integer
        Dim SourceInLine As String
        Dim GEOCARB_filename As String = "GEOCARB_output.csv"
        Dim i As Integer
        Dim rtext As String

        Try
            GEOCARB_OUT_File = gm_pat & "\" & GEOCARB_filename
            GEOCARB_OUT_FileNum = FreeFile() 'Finds an unused filehandle
            ' Record length -1 uses the default. The file is opened for sequential text input so
            ' that LineInput and Input can read it.
            FileOpen(GEOCARB_OUT_FileNum, GEOCARB_OUT_File, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

            SourceInLine = LineInput(GEOCARB_OUT_FileNum) 'Read the first header line
            ' The length of the header line picks the layout. A header longer than 65 characters
            ' means the nine-column layout with quantile columns (GeoErrors True). Otherwise the
            ' file has five columns and no bounds.
            If Len(SourceInLine) > 65 Then
                GeoErrors = True
            Else
                GeoErrors = False
            End If
            FileClose(GEOCARB_OUT_FileNum)
            ' The file is closed and reopened to rewind to the start. The header is then read
            ' again and discarded on the next line, so the loop begins at the first data row.
            GEOCARB_OUT_FileNum = FreeFile() 'Finds an unused filehandle
            FileOpen(GEOCARB_OUT_FileNum, GEOCARB_OUT_File, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            SourceInLine = LineInput(GEOCARB_OUT_FileNum)
            i = 1
            ' Input reads one comma- or newline-delimited field per call, so each row must have
            ' exactly the number of fields this branch reads. If it has more or fewer, every later
            ' value shifts.
            Do While Not EOF(GEOCARB_OUT_FileNum) 'Reads until End Of File
                If Not GeoErrors Then 'Reading the DLL/Excel output file
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoLine(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoAge(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoFailed(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoCO2(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoO2(i) = Val(rtext)
                    ' This layout carries no bounds, so all four error offsets are zero and the
                    ' plotted error bars collapse onto the point.
                    Geo_Errminus(i) = 0.0
                    Geo_Errpluss(i) = 0.0
                    Geo_O_Errminus(i) = 0.0
                    Geo_O_Errpluss(i) = 0.0
                Else
                    'Reading the R output file
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoLine(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoAge(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoFailed(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoCO2(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoCO_025(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoCO_0975(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoO2(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoO_025(i) = Val(rtext)
                    Input(GEOCARB_OUT_FileNum, rtext)
                    GeoO_0975(i) = Val(rtext)
                    ' Error bars are stored as distances from the central value, not as absolute
                    ' bounds. For example, CO2 1000 with quantiles 800 and 1300 gives Errminus 200
                    ' and Errpluss 300.
                    Geo_Errminus(i) = GeoCO2(i) - GeoCO_025(i)
                    Geo_Errpluss(i) = GeoCO_0975(i) - GeoCO2(i)
                    Geo_O_Errminus(i) = GeoO2(i) - GeoO_025(i)
                    Geo_O_Errpluss(i) = GeoO_0975(i) - GeoO2(i)
                End If
                i = i + 1
            Loop
            ' i starts at 1 and goes up once per row, so the count is i - 1. Three data rows leave
            ' i at 4 and set the count to 3. A file with only a header gives 0.
            GEOCARB_OUT_Lines = i - 1

            FileClose(GEOCARB_OUT_FileNum)
        Catch
            FileClose(GEOCARB_OUT_FileNum)
            GEOCARB_OUT_Lines = 0
            TextBox1.Text = "ERROR READING: " & GEOCARB_OUT_File & "  (File Open in Excel?)"
        End Try
    End Sub


    Private Sub Open_CO2_O2_Library()
        Dim LibraryFileNum As Integer
        Dim SourceInLine As String
        Dim Library_filename As String = "library\LIBRARY_CO2_O2_Models.csv"
        Dim i, j As Integer
        Dim rtext As String

        Try
            ' The library path is stored in GEOCARB_OUT_File, so the error message in the Catch
            ' shows the library file's path.
            GEOCARB_OUT_File = gm_pat & "\" & Library_filename
            LibraryFileNum = FreeFile() 'Finds an unused filehandle
            FileOpen(LibraryFileNum, GEOCARB_OUT_File, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            SourceInLine = LineInput(LibraryFileNum) 'Read the first header line
            i = 1
            Do While Not EOF(LibraryFileNum) 'Reads until End Of File

                ' Each library row must hold exactly 22 comma-separated fields. Column 1 is the
                ' age, and the later columns are picked by OPEN_GEOCARB_LIBRARY.
                For j = 1 To 22

                    Input(LibraryFileNum, rtext)
                    Library_CO2_O2(i, j) = Val(rtext)
                Next
                i = i + 1
            Loop
            ' Like open_model, the count is rows read, which is i - 1. On failure it is 0, and
            ' OPEN_GEOCARB_LIBRARY then copies nothing.
            Library_Lines = i - 1

            FileClose(LibraryFileNum)
        Catch
            FileClose(LibraryFileNum)
            Library_Lines = 0
            TextBox1.Text = "ERROR READING: " & GEOCARB_OUT_File & "  (File Open in Excel?)"
        End Try
    End Sub

    ''' <summary>
    ''' Copies one model's columns from Library_CO2_O2 into the Geo* arrays, so the plotting code
    ''' can use them like a model run. The first flag that is true in the order Berner, Royer, MD12,
    ''' SCION decides the columns. The last three flags are checked only if none of those is set.
    ''' </summary>
    Private Sub OPEN_GEOCARB_LIBRARY()
        Dim i, j, pt As Integer
        ' LibraryRow is sized 0 to 30, but only indices 1 to 22 are filled each row.
        Dim LibraryRow(30) As Double
        Dim v As Integer

        ' j is the write slot and i is the read row. They drift apart when rows are skipped by the
        ' zero-CO2 test at the end of the loop.
        j = 1
        For i = 1 To Library_Lines
            For pt = 1 To 22
                LibraryRow(pt) = Library_CO2_O2(i, pt)
            Next

            ' Berner uses columns 2 to 7 and Royer uses columns 8 to 13. Each has CO2 with its two
            ' quantiles, then O2 with its two quantiles, all turned into offset-style error bars.
            If Berner Then
                GeoAge(j) = LibraryRow(1)
                GeoCO2(j) = LibraryRow(2)
                GeoCO_025(j) = LibraryRow(3)
                GeoCO_0975(j) = LibraryRow(4)
                GeoO2(j) = LibraryRow(5)
                GeoO_025(j) = LibraryRow(6)
                GeoO_0975(j) = LibraryRow(7)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)
            ElseIf Royer Then
                GeoAge(j) = LibraryRow(1)
                GeoCO2(j) = LibraryRow(8)
                GeoCO_025(j) = LibraryRow(9)
                GeoCO_0975(j) = LibraryRow(10)
                GeoO2(j) = LibraryRow(11)
                GeoO_025(j) = LibraryRow(12)
                GeoO_0975(j) = LibraryRow(13)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)
            ElseIf MD12 Then
                ' MD12 reads CO2 and its two quantiles from columns 14 to 16 and O2 from column
                ' 17. The O2 bounds are zeroed because this block has no O2 quantile columns.
                v = 14
                GeoAge(j) = LibraryRow(1)
                GeoCO2(j) = LibraryRow(v)
                GeoCO_025(j) = LibraryRow(v + 1)
                GeoCO_0975(j) = LibraryRow(v + 2)
                GeoO2(j) = LibraryRow(v + 3)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                Geo_O_Errminus(j) = 0
                Geo_O_Errpluss(j) = 0
            ElseIf SCION Then
                ' SCION reads CO2 from column 20 and O2 from column 21, with no bounds.
                v = 20
                GeoAge(j) = LibraryRow(1)
                GeoCO2(j) = LibraryRow(v)
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
                GeoO2(j) = LibraryRow(v + 1)
                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                Debug.Print("Scion=" & GeoCO2(j))
            Else
                ' If more than one of these flags is set, the later assignment wins. If none is
                ' set, v stays 0 and LibraryRow(0) is never filled, so every row is dropped below.
                If LENTON_COPSE Then v = 18
                If LENTON_HYBRID Then v = 19
                If GEOCLIM Then v = 22
                ' These three models fill only age and CO2, with no O2 and no bounds.
                ' Draw_XY_Oxygen exits early for them.
                GeoAge(j) = LibraryRow(1)
                GeoCO2(j) = LibraryRow(v)
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
            End If

            ' A row whose selected CO2 is zero is not kept: j does not advance, so the next row
            ' overwrites that slot. For example, rows with CO2 400, 0 and 600 end up in slots 1
            ' and 2, and the count is 2.
            If GeoCO2(j) = 0.0 Then
            Else
                j = j + 1
            End If
        Next
        GEOCARB_OUT_Lines = j - 1

    End Sub

    ''' <summary>
    ''' Clears both charts and redraws every series whose checkbox is ticked. Each series is added
    ''' to the charts in the order of these calls.
    ''' </summary>
    Private Sub Refresh_chart()
        Chart1.SeriesCollection.Clear()
        Chart2.SeriesCollection.Clear()
        Chart1.RefreshChart()
        Chart2.RefreshChart()

        CheckBox1.Checked = False

        ' The numeric arguments passed to DoModelLibrary and DoProxies select library models and
        ' proxy sets. They are not explained here.
        If CheckCOPSE.Checked Then Call DoModelLibrary(8)
        If CheckCOPSEH.Checked Then Call DoModelLibrary(7)
        If CheckGEOCLIM.Checked Then Call DoModelLibrary(10)
        If CheckSION.Checked Then Call DoModelLibrary(11)
        If CheckM21.Checked Then Call DoModelLibrary(1)
        If CheckRoyer.Checked Then Call DoModelLibrary(6)
        If CheckLOESS.Checked Then Call DoProxies(7, 7)
        If CheckRunningMean.Checked Then Call DoProxies(1, 1)
        If CheckPaleosols.Checked Then Call DoProxies(4, 5)
        If CheckStomata.Checked Then Call DoProxies(4, 4)
        If CheckLiverworts.Checked Then Call DoProxies(4, 3)
        If CheckAlkenones.Checked Then Call DoProxies(4, 1)
        If CheckBoron.Checked Then Call DoProxies(4, 2)
        If CheckPlankton.Checked Then Call DoProxies(5, 6)
        ' Replots the last model run from the Last* arrays. GeoModelPlot and Calvelia make Draw_XY
        ' use the model colouring.
        If CheckMODEL.Checked Then
            Call falsify()
            GeoModelPlot = True
            Calvelia = True

            Call Draw_XY("Model", Last_OUT_Lines, LastAge, LastCO2, LastErrpluss, LastErrminus)
            Call Draw_XY_Oxygen("Model", Last_OUT_Lines, LastAge, Last02, LastO_Errpluss, LastO_Errminus)
        End If

    End Sub
    ''' <summary>
    ''' Builds one CO2 series on Chart1. Ages become negative X values so that older times sit
    ''' further left. Each point gets an upper and a lower error offset. Any previous X-axis bands
    ''' are replaced by six shaded bands.
    ''' </summary>
    Private Sub Draw_XY(ByVal heading As String, ByVal numbers As Integer, ByVal X_axis() As Double, ByVal Y_axis() As Double, ByVal errpluss() As Double, ByVal errminus() As Double)

        Dim SC As New dotnetCHARTING.WinForms.SeriesCollection
        Dim S As New dotnetCHARTING.WinForms.Series
        Dim i, id As Integer
        Dim b, c As Double


        For i = 1 To numbers

            Dim E As New Element()
            c = Y_axis(i)
            ' A zero Y value is plotted as it is. It also turns TextBox1 red with the age at which
            ' it occurs, so the user can see where the run or its envelope produced zero.
            If c = 0.0 Then
                TextBox1.Text = "Model or confidence enveloped failed at " + (X_axis(i)).ToString + " Ma"
                TextBox1.BackColor = Color.Red
            End If
            E.XValue = X_axis(i) * -1#
            E.YValue = c

            ' When Threshold is set, no error bars are added and only the central values are
            ' plotted.
            If Not Threshold Then
                E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(errpluss(i)))
                b = errminus(i) * -1.0
                ' The lower offset is clipped so the bar stops at zero. For example, Y = 100 with
                ' errminus 150 gives b = -150, and since 100 - 150 < 0, b becomes -100, so the bar
                ' bottoms out at 0.
                If (Y_axis(i) + b) < 0.0 Then b = Y_axis(i) * -1.0

                E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(b))
            End If
            S.Elements.Add(E)

        Next
        SC.Add(S)
        ' SC(0) is the series S just added. Its defaults are black box-cross markers, which the
        ' flag checks below may override.
        SC(0).DefaultElement.Marker.Size = 7
        SC(0).DefaultElement.Marker.Type = ElementMarkerType.BoxCross
        SC(0).Line.Width = 1
        SC(0).DefaultElement.Color = Color.Black

        ' These Ifs run in order, and a later match overrides colour and marker. So MD12 and Royer
        ' styling takes precedence over Calvelia's black.
        If GeoModelPlot Then         'Model plotting
            If LENTON_COPSE Then SC(0).DefaultElement.Color = Color.Red
            If LENTON_HYBRID Then
                SC(0).DefaultElement.Color = Color.Red
                SC(0).DefaultElement.Marker.Type = ElementMarkerType.Circle
            End If

            If SCION Then
                SC(0).DefaultElement.Color = Color.Brown
                SC(0).DefaultElement.Marker.Type = ElementMarkerType.UpTriangle
            End If
            If GEOCLIM Then SC(0).DefaultElement.Color = Color.Green
            If Calvelia Then SC(0).DefaultElement.Color = Color.Black

            If MD12 Then
                SC(0).DefaultElement.Color = Color.DimGray
                SC(0).DefaultElement.Marker.Type = ElementMarkerType.UpTriangle
            End If
            If Royer Then
                SC(0).DefaultElement.Color = Color.DarkGray
                SC(0).DefaultElement.Marker.Type = ElementMarkerType.Diamond
            End If

        Else                        'Proxy plotting
            ' Proxy series start dark magenta. Three ProxySource names are matched exactly,
            ' character for character, and change the colour and line style. A non-matching name
            ' keeps the default.
            SC(0).DefaultElement.Color = Color.DarkMagenta
            If ProxySource = "Binned 5-proxy" Then
                SC(0).DefaultElement.Color = Color.Magenta
                SC(0).Line.Width = 2
            End If
            If ProxySource = "Foster2017 5-proxy" Then
                SC(0).DefaultElement.Color = Color.LightBlue
                SC(0).Line.Width = 0
            End If
            If ProxySource = "Raw 5-proxy" Then
                SC(0).DefaultElement.Color = Color.Blue
                SC(0).Line.Visible = False
            End If
        End If

        Dim AM1 As AxisMarker
        ' Axis-marker bounds are ages in the same negated form as the X values. For example, -450
        ' to -440 shades 450 to 440 before present. The bounds for the third band come from
        ' LPIA_Start and LPIA_End.
        AM1 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightBlue)), -450, -440)
        ' The markers are cleared first, so repeated calls do not stack duplicate bands.
        Chart1.XAxis.Markers.Clear()
        Chart1.XAxis.Markers.Add(AM1)

        Dim AM2 As AxisMarker
        AM2 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightSkyBlue)), -446, -444)
        Chart1.XAxis.Markers.Add(AM2)

        Dim AM3 As AxisMarker
        AM3 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightBlue)), -LPIA_End, -LPIA_Start)
        Chart1.XAxis.Markers.Add(AM3)

        Dim AM4 As AxisMarker
        AM4 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightSkyBlue)), -280, -315)
        Chart1.XAxis.Markers.Add(AM4)

        Dim AM5 As AxisMarker
        AM5 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightBlue)), 0, -30)
        Chart1.XAxis.Markers.Add(AM5)

        Dim AM6 As AxisMarker
        AM6 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightSkyBlue)), 0, -3)
        Chart1.XAxis.Markers.Add(AM6)

        If CheckBox3.Checked Then     'Draw thresholds
            ' The spinner value picks which row of Glacial_Threshold to plot: 6, 4.5 and 3 select
            ' rows 2, 3 and 4. Row 1 holds the ages used as X values.
            If NumericUpDown1.Value = 6 Then id = 2
            If NumericUpDown1.Value = 4.5 Then id = 3
            If NumericUpDown1.Value = 3 Then id = 4
            Dim S2 As New Series
            ' The numbers parameter is reused here as the threshold point count. This is done
            ' after the main series has already been built from it.
            numbers = Glacial_N
            For i = 1 To numbers
                Dim E As New Element()
                c = Glacial_Threshold(id, i)
                E.XValue = Glacial_Threshold(1, i) * -1.0
                E.YValue = c
                S2.Elements.Add(E)
            Next
            SC.Add(S2)
            ' The threshold series has zero-size markers, so it shows as a plain deep-sky-blue
            ' line.
            S2.DefaultElement.Marker.Size = 0
            S2.DefaultElement.Color = Color.DeepSkyBlue
        End If


        Chart1.SeriesCollection.Add(SC)

    End Sub
    ''' <summary>
    ''' Fills Chart2 with one of two plots, chosen by RadioOxygen. If it is checked, O2 values with
    ''' error bars are plotted. Otherwise, SST temperatures with a 1.96-sigma band and a GAT_Temp
    ''' line are plotted.
    ''' </summary>
    Private Sub Draw_XY_Oxygen(ByVal heading As String, ByVal numbers As Integer, ByVal X_axis() As Double, ByVal Y_axis() As Double, ByVal errpluss() As Double, ByVal errminus() As Double)

        Dim SC As New dotnetCHARTING.WinForms.SeriesCollection
        Dim S As New dotnetCHARTING.WinForms.Series
        Dim i As Integer
        Dim a, b, c, d As Double
        Chart2.Visible = True
        If RadioOxygen.Checked Then
            'O2 modelling
            If LENTON_COPSE Or LENTON_HYBRID Or GEOCLIM Then
                ' This exit comes before the markers are set and before anything is added to
                ' Chart2. Chart2 is made visible but gets no new series for these models, which
                ' store CO2 only.
                Exit Sub
            Else
                S.Name = heading
                For i = 1 To numbers
                    Dim E As New Element()
                    E.XValue = X_axis(i) * -1.0
                    E.YValue = Y_axis(i)
                    ' SCION data have zero bounds, so its points get no error bars.
                    If Not SCION Then
                        E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(errpluss(i)))
                        b = errminus(i) * -1.0
                        ' Like Draw_XY, the lower offset is clipped so that the bar does not go
                        ' below zero O2.
                        If (Y_axis(i) + b) < 0.0 Then b = Y_axis(i) * -1.0
                        E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(b))
                    End If
                    S.Elements.Add(E)
                Next
                SC.Add(S)
                SC(0).DefaultElement.Marker.Size = 6
                SC(0).DefaultElement.Marker.Type = ElementMarkerType.BoxCross
                SC(0).Line.Width = 1
                SC(0).DefaultElement.Color = Color.Black
                If SCION Then
                    SC(0).DefaultElement.Color = Color.Brown
                    SC(0).DefaultElement.Marker.Type = ElementMarkerType.UpTriangle
                End If
                If Calvelia Then SC(0).DefaultElement.Color = Color.Black
                If Royer Then
                    SC(0).DefaultElement.Color = Color.DarkGray
                    SC(0).DefaultElement.Marker.Type = ElementMarkerType.Diamond
                End If
            End If
        Else
            For i = 1 To SST_N
                Dim E As New Element()
                ' Rows with zero temperature are skipped by jumping to the label AA before the
                ' element is added.
                If SST_Temp(i) = 0.0 Then GoTo AA
                b = SST_Age(i)
                c = SST_Temp(i)
                ' 1.96 times one sigma gives the half-width of a 95% normal interval. For example,
                ' sigma 4 gives d = 7.84. With c = 5, the lower offset a = -7.84 is clipped to -5.
                d = SST_OneSigma(i) * 1.96
                E.XValue = b * -1.0
                E.YValue = c
                E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(d))
                a = d * -1.0
                If c + a < 0.0 Then a = c * -1.0 ' No possible to plot
                E.SubValues.Add(dotnetCHARTING.WinForms.SubValue.FromOffset(a))
                S.Elements.Add(E)
AA:
            Next
            SC.Add(S)
            ' The SST series has no markers and zero line width, so its points show mainly through
            ' their error bars.
            SC(0).DefaultElement.Marker.Size = 0
            SC(0).DefaultElement.Marker.Type = ElementMarkerType.None
            SC(0).Line.Width = 0
            SC(0).DefaultElement.Color = Color.Blue
            Dim S3 As New Series
            ' The GAT points take their X values from SST_Age with the same index, so GAT_Temp(i)
            ' is assumed to belong to the age SST_Age(i).
            For i = 1 To GAT_N
                Dim E As New Element()
                b = SST_Age(i)
                c = GAT_Temp(i)
                E.XValue = b * -1.0
                E.YValue = c
                S3.Elements.Add(E)
            Next
            SC.Add(S3)
            ' SC(1) is S3, the second series added, drawn as a thin red line.
            SC(1).DefaultElement.Marker.Size = 1
            SC(1).DefaultElement.Marker.Type = ElementMarkerType.None
            SC(1).Line.Width = 1
            SC(1).DefaultElement.Color = Color.Red
        End If
        Dim AM1 As AxisMarker
        ' These are the same six shaded bands as on Chart1, with labels added on three of them.
        AM1 = New AxisMarker("Hirnantian", New Background(Color.FromArgb(100, Color.LightBlue)), -450, -440)
        Chart2.XAxis.Markers.Clear()
        Chart2.XAxis.Markers.Add(AM1)

        Dim AM2 As AxisMarker
        AM2 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightSkyBlue)), -446, -444)
        Chart2.XAxis.Markers.Add(AM2)

        Dim AM3 As AxisMarker
        AM3 = New AxisMarker("LPIA", New Background(Color.FromArgb(100, Color.LightBlue)), -LPIA_End, -LPIA_Start)
        Chart2.XAxis.Markers.Add(AM3)

        Dim AM4 As AxisMarker
        AM4 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightSkyBlue)), -280, -315)
        Chart2.XAxis.Markers.Add(AM4)

        Dim AM5 As AxisMarker
        AM5 = New AxisMarker("", New Background(Color.FromArgb(100, Color.LightBlue)), 0, -30)
        Chart2.XAxis.Markers.Add(AM5)

        Dim AM6 As AxisMarker
        AM6 = New AxisMarker("ECIA", New Background(Color.FromArgb(100, Color.LightSkyBlue)), 0, -3)
        Chart2.XAxis.Markers.Add(AM6)

        Chart2.TitleBox.Visible = False
        Chart2.SeriesCollection.Add(SC)
    End Sub


    ''' <summary>
    ''' Plots only the rows whose Proxytype entry equals the name selected by VALG, as unjoined
    ''' markers on Chart1. The errpluss and errminus arguments are accepted, but no error bars are
    ''' built from them.
    ''' </summary>
    Private Sub Draw_XY_Proxies(ByVal heading As String, ByVal numbers As Integer, VALG As Integer, ByVal X_axis() As Double, ByVal Y_axis() As Double, ByVal errpluss() As Double, ByVal errminus() As Double)
        Dim SC As New dotnetCHARTING.WinForms.SeriesCollection
        Dim S As New dotnetCHARTING.WinForms.Series
        Dim proxy As String
        ' VALG indexes this 1-based table of proxy names, so it must be between 1 and 7.
        ' Proxytype(i) has to line up with X_axis(i) and Y_axis(i).
        Dim VALGtekst(7) As String
        VALGtekst(1) = "alkenones"
        VALGtekst(2) = "d11B"
        VALGtekst(3) = "liverworts"
        VALGtekst(4) = "stomata"
        VALGtekst(5) = "paleosols"
        VALGtekst(6) = "phytoplankton"
        VALGtekst(7) = "C3 plants"
        Dim i As Integer


        S.Name = heading
        For i = 1 To numbers
            proxy = Proxytype(i)

            ' The match is an exact string comparison. A row whose type differs in case or
            ' spelling is left out.
            If proxy = VALGtekst(VALG) Then

                Dim E As New Element()
                E.XValue = X_axis(i) * -1.0
                E.YValue = Y_axis(i)
                S.Elements.Add(E)

            End If

        Next
        SC.Add(S)

        SC(0).DefaultElement.Marker.Type = ElementMarkerType.BoxCross
        SC(0).DefaultElement.Marker.Size = 6
        ' VALG 7 has no case, so that series keeps the chart's default element colour.
        Select Case VALG
            Case 1
                SC(0).DefaultElement.Color = Color.Green
            Case 2
                SC(0).DefaultElement.Color = Color.Black
            Case 3
                SC(0).DefaultElement.Color = Color.Yellow
            Case 4
                SC(0).DefaultElement.Color = Color.Blue
            Case 5
                SC(0).DefaultElement.Color = Color.Orange
            Case 6
                SC(0).DefaultElement.Color = Color.White
        End Select
        ' The connecting line is hidden, so the points appear as a scatter.
        SC(0).Line.Visible = False

        Chart1.SeriesCollection.Add(SC)
    End Sub


End Class
