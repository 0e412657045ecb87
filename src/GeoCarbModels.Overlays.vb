' Loads age/CO2/O2 series and their error bars into shared arrays, either from proxy CSV files or
' from rows of the model library table, then sizes and configures the two charts and hands the
' arrays to the drawing routines. A menu or text-box handler picks a source, usually after falsify
' has cleared every selection flag. A loader then fills arrays from index 1 and sets a row count
' (GEOCARB_OUT_Lines or Proxy_Lines). After that, chart_setup and chart_2_setup prepare the charts
' before Draw_XY or its variants draw the rows. The file readers use the Visual Basic
' FileOpen/Input API: each skips one header line, then reads a fixed number of comma-separated
' fields per record until end of file. Because the arrays and counts are shared, whatever was
' loaded last is what the next redraw plots.
Imports System.IO

Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sizes the charts from the form: Chart1 takes 95% of the form width and ends at 95% of its
    ''' height, and Chart2 fills the gap from its own top down to Chart1's top. For example, a
    ''' 1000-pixel-wide form gives 950-pixel-wide charts. GeoModelPlot is set to True before
    ''' chart_setup so the CO2 axis keeps its plain label. The CO2 and O2 curves are then drawn from
    ''' the first GEOCARB_OUT_Lines entries filled by DoModelLibrary.
    ''' </summary>
    Private Sub Model_draw()
        GeoModelPlot = True
        Chart1.Width = Me.Width * 0.95
        Chart1.Height = Me.Height * 0.95 - Chart1.Top
        Chart2.Width = Chart1.Width
        Chart2.Height = Chart1.Top - Chart2.Top
        GroupBox6.Width = Chart1.Right - GroupBox6.Left
        TextBox1.Width = Chart1.Right - TextBox1.Left
        chart_setup()
        chart_2_setup()
        Draw_XY("Model", GEOCARB_OUT_Lines, GeoAge, GeoCO2, Geo_Errpluss, Geo_Errminus)
        Draw_XY_Oxygen("Model", GEOCARB_OUT_Lines, GeoAge, GeoO2, Geo_O_Errpluss, Geo_O_Errminus)
    End Sub

    ''' <summary>
    ''' When CheckBox1 is checked, both charts lose their earlier series; when it is unchecked, new
    ''' series are drawn over the old ones. The layout sizing is repeated here because the proxy
    ''' paths call this without going through Model_draw.
    ''' </summary>
    Private Sub chart_setup()
        If CheckBox1.Checked = True Then
            Chart1.SeriesCollection.Clear()
            Chart2.SeriesCollection.Clear()
        End If
        Chart1.Width = Me.Width * 0.95
        Chart1.Height = Me.Height * 0.95 - Chart1.Top
        Chart2.Width = Chart1.Width
        Chart2.Height = Chart1.Top - Chart2.Top
        GroupBox6.Width = Chart1.Right - GroupBox6.Left
        TextBox1.Width = Chart1.Right - TextBox1.Left
        Chart1.RefreshChart()
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Combo
        Chart1.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Line
        Chart1.LegendBox.Visible = False
        Chart1.Debug = True
        Chart1.Title = filevgp
        Chart1.ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png
        ' This second assignment replaces the Line type set above, so new series default to
        ' Scatter.
        Chart1.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Scatter
        Chart1.XAxis.Label.Text = "Age (Ma)"

        Chart1.YAxis.Label.Text = "CO2 (ppm)"
        ' The proxy loaders set GeoModelPlot to False before calling here, so proxy plots get the
        ' "95% SE" label.
        If GeoModelPlot = False Then
            Chart1.YAxis.Label.Text = "CO2 (ppm) 95% SE"
        End If
        ' Val returns 0 for empty or non-numeric text, so a blank box sets that axis limit to 0.
        Chart1.YAxis.Maximum = Val(TextBox2.Text)
        ' Ages are entered as positive Ma but plotted as negative, so "500" gives an X minimum of
        ' -500.
        Chart1.XAxis.Minimum = Val(TextBox3.Text) * (-1)
    End Sub

    ''' <summary>
    ''' Unlike chart_setup, this clears only Chart2 and leaves Chart1 untouched.
    ''' </summary>
    Private Sub chart_2_setup()
        If CheckBox1.Checked = True Then
            Chart2.SeriesCollection.Clear()
        End If
        Chart2.RefreshChart()
        Chart2.Type = dotnetCHARTING.WinForms.ChartType.Combo
        Chart2.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Line
        Chart2.LegendBox.Visible = False
        Chart2.Debug = True
        Chart2.Title = filevgp
        Chart2.ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png
        Chart2.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Scatter
        Chart2.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.Bottom
        Chart2.XAxis.Minimum = Val(TextBox3.Text) * (-1)
        ' RadioOxygen switches the lower chart between an oxygen scale of 5 to 35 percent and a
        ' temperature scale of 5 to 50 degrees.
        If RadioOxygen.Checked = True Then
            Chart2.YAxis.Label.Text = "Atmospheric Oxygen (percent)"
            Chart2.YAxis.Maximum = 35
            Chart2.YAxis.Minimum = 5

        Else
            Chart2.YAxis.Label.Text = "SST-GAT Temperature (degrees)"
            Chart2.YAxis.Maximum = 50
            Chart2.YAxis.Minimum = 5
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub SaveGraphAsPDFFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveGraphAsPDFFileToolStripMenuItem.Click
    End Sub


    ''' <summary>
    ''' Each record holds three fields: age, proxy type (trimmed) and CO2. Raw files carry no error
    ''' values, so PErr is zeroed. There is no Try block here, so read errors reach the caller. A
    ''' header plus three records leaves i at 4, which gives Proxy_Lines = 3.
    ''' </summary>
    Private Sub Prepare_Raw_Proxis(ByVal OpenProxyFile As String)
        Dim line As String
        Dim i, aa As Integer
        aa = FreeFile()

        FileOpen(aa, OpenProxyFile, OpenMode.Input)
        line = LineInput(aa)
        i = 1
        Do While Not EOF(aa)
            Input(aa, line)
            PAge(i) = Val(line)
            Input(aa, line)
            Proxytype(i) = Trim(line)
            Input(aa, line)
            PCO2(i) = Val(line)
            PErr(i) = 0
            i = i + 1
        Loop
        Proxy_Lines = i - 1
        FileClose(aa)

    End Sub

    ''' <summary>
    ''' Loads the binned proxy file and draws it with PErr on both sides as a symmetric error.
    ''' ProxySource is set to a label distinct from the one DoProxies uses for the same file.
    ''' </summary>
    Private Sub proxyprepare()
        Dim Askfile As String = gm_pat & "\Proxies\Royer2018_VC_PP_Binned10_CO2.csv"
        GeoModelPlot = False
        chart_setup()
        ProxySource = "Royer2018"
        proxy(Askfile)
        Draw_XY("Binned Proxies", Proxy_Lines, PAge, PCO2, PErr, PErr)
    End Sub

    ''' <summary>
    ''' Each record holds four fields: age, CO2, error and bin size. With BinError checked, the
    ''' error is multiplied by 1.96. Otherwise it is first divided by the square root of the bin
    ''' size, as a standard error. For example, an error of 200 with a bin of 4 becomes 200 / 2 ×
    ''' 1.96 = 196, or 392 when BinError is checked.
    ''' </summary>
    Private Sub proxy(ByVal OpenProxyFile As String)
        Dim i, a, bin As Integer
        Dim line As String
        Try
            a = FreeFile()

            FileOpen(a, OpenProxyFile, OpenMode.Input)
            Dim LinesComments As String = LineInput(a)
            i = 1
            Do While Not EOF(a)
                Input(a, line)
                PAge(i) = Val(line)
                Input(a, line)
                PCO2(i) = Val(line)
                Input(a, line)
                PErr(i) = Val(line)
                Input(a, line)
                bin = Val(line)
                If BinError.Checked = True Then
                    PErr(i) = PErr(i) * 1.96
                Else
                    PErr(i) = PErr(i) / Math.Sqrt(bin) * 1.96
                End If
                ' Here Geo_Errminus and Geo_Errpluss hold absolute bounds (CO2 of 1000 with error
                ' 196 gives 804 and 1196), whereas Proxy_Foster stores distances from the mean.
                Geo_Errminus(i) = PCO2(i) - PErr(i)
                Geo_Errpluss(i) = PCO2(i) + PErr(i)
                Geo_Age_Error(i) = 5.0
                i = i + 1
            Loop
            Proxy_Lines = i - 1
            FileClose(a)
            ProxyCO2 = True

        Catch ex As Exception
            FileClose(a)
            Proxy_Lines = 0
            TextBox1.Text = "ERROR READING FILE (Open in Excel?)"
        End Try
    End Sub

    ''' <summary>
    ''' Each record holds four fields: age, mean CO2, low limit and high limit. The limits are kept
    ''' unchanged in LOESS_Low and LOESS_High, while the error arrays receive distances. For
    ''' example, a mean of 400 with limits 300 and 550 gives a minus error of 100 and a plus error
    ''' of 150.
    ''' </summary>
    Private Sub Proxy_Foster(ByVal OpenProxyFile As String)
        Dim i, a As Integer
        Dim line As String
        Dim LowLimit, HighLimit As Double
        Try

            a = FreeFile()

            FileOpen(a, OpenProxyFile, OpenMode.Input)
            line = LineInput(a)
            i = 1
            Do While Not EOF(a)
                Input(a, line)
                PAge(i) = Val(line)
                Input(a, line)
                PCO2(i) = Val(line)
                Input(a, line)
                LowLimit = Val(line)
                Input(a, line)
                HighLimit = Val(line)
                LOESS_Low(i) = LowLimit
                LOESS_High(i) = HighLimit
                Geo_Errminus(i) = PCO2(i) - LowLimit
                Geo_Errpluss(i) = HighLimit - PCO2(i)
                Geo_Age_Error(i) = 5.0
                i = i + 1
            Loop
            Proxy_Lines = i - 1
            FileClose()
            ProxyCO2 = True

        Catch ex As Exception
            FileClose()
            Proxy_Lines = 0
            TextBox1.Text = "ERROR READING FILE (Open in Excel?)"
        End Try
    End Sub


    ''' <summary>
    ''' Every edit, including each keystroke, redraws the model from whatever model arrays were last
    ''' loaded.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Model_draw()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Model_draw()
    End Sub


    ''' <summary>
    ''' FileSet chooses the file and its reader, and Pvalg separately chooses which Draw_XY_Proxies
    ''' call follows. FileSet values other than 1, 4, 5 and 7 load nothing, so Proxy_Lines keeps its
    ''' previous value. FileSet 7 draws inside its case, and FileSet 1 draws after the Select. Pvalg
    ''' values 1 to 6 each pass themselves on to Draw_XY_Proxies, and any other value adds no proxy
    ''' plot. For example, FileSet 4 with Pvalg 4 reads the raw file and calls Draw_XY_Proxies with
    ''' 4.
    ''' </summary>
    Private Sub DoProxies(ByVal FileSet As Integer, ByVal Pvalg As Integer)
        Dim Askfile As String
        ' falsify also blanks DisplayMode, so it must run before DisplayMode is assigned.
        falsify()
        DisplayMode = "ProxyCO2"
        GeoModelPlot = False
        chart_setup()
        Select Case FileSet
            Case 1
                Askfile = gm_pat & "\Proxies\Royer2018_VC_PP_Binned10_CO2.csv"
                ProxySource = "Binned 5-proxy"
                proxy(Askfile)


            Case 4  'raw proxy
                Askfile = gm_pat & "\Proxies\Royer2018_VC_PP_Raw_CO2.csv"
                ProxySource = "Raw 5-proxy"
                Prepare_Raw_Proxis(Askfile)

            Case 5  'raw phytoplankton
                Askfile = gm_pat & "\Proxies\Phytoplankton_Age_CO2_Only.csv"
                ProxySource = "Raw Plankton"
                Prepare_Raw_Proxis(Askfile)

            Case 7
                Askfile = gm_pat & "\Proxies\CO2_Proxy_Means_Foster2017.csv"
                ProxySource = "Foster2017 5-proxy"
                Proxy_Foster(Askfile)
                ' Plus errors are passed before minus errors, matching the order Model_draw uses.
                Draw_XY("Proxy Means", Proxy_Lines, PAge, PCO2, Geo_Errpluss, Geo_Errminus)
        End Select
        If FileSet = 1 Then Draw_XY("Proxies", Proxy_Lines, PAge, PCO2, PErr, PErr)
        If Pvalg = 4 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) 'raw
        If Pvalg = 5 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) 'raw phyto
        If Pvalg = 1 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) 'binned
        If Pvalg = 3 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) 'R18 Binned
        If Pvalg = 2 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) 'Raw Royer 100 sample
        If Pvalg = 6 Then Draw_XY_Proxies("Proxies", Proxy_Lines, Pvalg, PAge, PCO2, PErr, PErr) ' raw royer2014 xls set
    End Sub

    Private Sub GodderisGEOCLIMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DoModelLibrary(10)
    End Sub

    Private Sub InoutArraysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InoutArraysToolStripMenuItem.Click
        Dim newFrm As GeoCarbIn = New GeoCarbIn()
        newFrm.ShowDialog()
    End Sub

    Private Sub BernerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BernerToolStripMenuItem.Click
        DoModelLibrary(3)
    End Sub

    Private Sub DrawToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sets every model and display flag to False, so that a caller's single assignment afterwards
    ''' is the only one active. The If/ElseIf chains in DoModelLibrary and DoExelFile rely on this.
    ''' </summary>
    Private Sub falsify()
        GEOCLIM = False
        Royer = False
        Torsvik = False
        Mills_COPSE = False
        MD12 = False
        MD11 = False
        MD10 = False
        MD9 = False
        MD12H = False
        CS6 = False
        CS3 = False
        CS4_5 = False
        LENTON_COPSE = False
        LENTON_HYBRID = False
        SCION = False
        Calvelia = False
        Threshold = False
        ProxyCO2 = False
        ModelCO2 = False
        TempData = False
        DisplayMode = ""
        Berner = False
        GeoModelPlot = False
    End Sub


    ''' <summary>
    ''' valg turns on one flag: 1 = MD12, 3 = Berner, 6 = Royer, 7 = LENTON_HYBRID, 8 =
    ''' LENTON_COPSE, 10 = GEOCLIM, 11 = SCION. Each library row's columns 1 to 22 are copied into
    ''' Geo, and the flag selects which columns become CO2 and O2. Berner uses columns 2 to 7, Royer
    ''' 8 to 13, MD12 14 to 17, SCION 20 and 21, and the Lenton and GEOCLIM sets use 18, 19 or 22
    ''' for CO2 only. Any other valg leaves final_pos at 0, so CO2 reads the unfilled Geo(0), every
    ''' row is skipped, and the count is 0.
    ''' </summary>
    Private Sub DoModelLibrary(ByVal valg As Integer)
        Dim Geo(30) As Double
        Dim i, j, aa, final_pos As Integer
        falsify()
        Select Case valg
            Case 1 'Mills
                MD12 = True
            Case 3
                Berner = True
            Case 6
                Royer = True
            Case 7
                LENTON_HYBRID = True
            Case 8
                LENTON_COPSE = True
            Case 10
                GEOCLIM = True
            Case 11
                SCION = True
        End Select
        j = 1
        For i = 1 To Library_Lines
            For aa = 1 To 22
                Geo(aa) = Library_CO2_O2(i, aa)
            Next
            If Berner Then
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(2)
                GeoCO_025(j) = Geo(3)
                GeoCO_0975(j) = Geo(4)

                GeoO2(j) = Geo(5)
                GeoO_025(j) = Geo(6)
                GeoO_0975(j) = Geo(7)

                ' Error bars are distances from the mean to the 2.5% and 97.5% bounds. For
                ' example, CO2 1000 with bounds 800 and 1300 gives a minus error of 200 and a plus
                ' error of 300.
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)

            ElseIf Royer Then
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(8)
                GeoCO_025(j) = Geo(9)
                GeoCO_0975(j) = Geo(10)

                GeoO2(j) = Geo(11)
                GeoO_025(j) = Geo(12)
                GeoO_0975(j) = Geo(13)

                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)

            ElseIf MD12 Then
                final_pos = 14 'MD12
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoCO_025(j) = Geo(final_pos + 1)
                GeoCO_0975(j) = Geo(final_pos + 2)
                GeoO2(j) = Geo(final_pos + 3)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                Geo_O_Errminus(j) = 0
                Geo_O_Errpluss(j) = 0
            ElseIf SCION Then
                final_pos = 20
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
                GeoO2(j) = Geo(final_pos + 1)
                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
            Else
                If LENTON_COPSE Then final_pos = 18 'LEnton third version
                If LENTON_HYBRID Then final_pos = 19 'LEnton third version
                If GEOCLIM Then final_pos = 22       'Geoclim
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoO2(j) = 0.0
                GeoO_025(j) = 0
                GeoO_0975(j) = 0

                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
            End If
            ' A row with zero CO2 does not advance j, so the next row overwrites that slot. CO2
            ' values of 500, 0 and 450 therefore fill slots 1 and 2, giving GEOCARB_OUT_Lines = 2.
            If GeoCO2(j) = 0.0 Then
            Else
                j = j + 1
            End If
        Next
        GEOCARB_OUT_Lines = j - 1
        Model_draw()

    End Sub


    ''' <summary>
    ''' Applies the same column mapping as DoModelLibrary but does not draw. Through its ByRef flags
    ''' it reports whether the chosen set has CO2 errors, O2 errors and O2 data. The flags are set
    ''' on every row, but all rows take the same branch. With Library_Lines at 0 the loop never
    ''' runs, and the flags keep the caller's values.
    ''' </summary>
    Private Sub DoExelFile(ByVal valg As Integer, ByRef WithCO2Errors As Boolean, ByRef WithO2Errors As Boolean, ByRef O2Data As Boolean)
        Dim Geo(30) As Double
        Dim i, j, aa, final_pos As Integer
        falsify()
        Select Case valg
            Case 1 'Mills
                MD12 = True
            Case 3
                Berner = True
            Case 6
                Royer = True
            Case 7
                LENTON_HYBRID = True
            Case 8
                LENTON_COPSE = True
            Case 10
                GEOCLIM = True
            Case 11
                SCION = True
        End Select
        j = 1
        For i = 1 To Library_Lines
            For aa = 1 To 22
                Geo(aa) = Library_CO2_O2(i, aa)
            Next
            If Berner Then
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(2)
                GeoCO_025(j) = Geo(3)
                GeoCO_0975(j) = Geo(4)
                GeoO2(j) = Geo(5)
                GeoO_025(j) = Geo(6)
                GeoO_0975(j) = Geo(7)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)
                WithCO2Errors = True
                WithO2Errors = True
                O2Data = True
            ElseIf Royer Then
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(8)
                GeoCO_025(j) = Geo(9)
                GeoCO_0975(j) = Geo(10)

                GeoO2(j) = Geo(11)
                GeoO_025(j) = Geo(12)
                GeoO_0975(j) = Geo(13)

                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                Geo_O_Errminus(j) = GeoO2(j) - GeoO_025(j)
                Geo_O_Errpluss(j) = GeoO_0975(j) - GeoO2(j)
                WithCO2Errors = True
                WithO2Errors = True
                O2Data = True
            ElseIf MD12 Then
                final_pos = 14 'MD12
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoCO_025(j) = Geo(final_pos + 1)
                GeoCO_0975(j) = Geo(final_pos + 2)
                GeoO2(j) = Geo(final_pos + 3)
                Geo_Errminus(j) = GeoCO2(j) - GeoCO_025(j)
                Geo_Errpluss(j) = GeoCO_0975(j) - GeoCO2(j)
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                WithCO2Errors = True
                ' MD12 supplies an O2 column but no O2 bounds, so O2 data is reported without O2
                ' errors.
                WithO2Errors = False
                O2Data = True
            ElseIf SCION Then
                final_pos = 20
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
                GeoO2(j) = Geo(final_pos + 1)
                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                WithCO2Errors = False
                WithO2Errors = False
                O2Data = True
            Else
                If LENTON_COPSE Then final_pos = 18 'LEnton third version
                If LENTON_HYBRID Then final_pos = 19 'LEnton third version
                If GEOCLIM Then final_pos = 22       'Geoclim
                GeoAge(j) = Geo(1)
                GeoCO2(j) = Geo(final_pos)
                GeoO2(j) = 0.0
                GeoO_025(j) = 0
                GeoO_0975(j) = 0
                Geo_Errminus(j) = 0
                Geo_Errpluss(j) = 0
                GeoCO_025(j) = 0
                GeoCO_0975(j) = 0
                WithCO2Errors = False
                WithO2Errors = False
                O2Data = False
            End If
            If GeoCO2(j) = 0.0 Then
            Else
                j = j + 1
            End If
        Next
        GEOCARB_OUT_Lines = j - 1
    End Sub


    Private Sub MarcillyEtAl2021MOD12ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ConfigureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureToolStripMenuItem.Click
        ' ShowDialog opens the dialog modally, blocking this form until it closes.
        Dim newFrm As Configure = New Configure()
        newFrm.ShowDialog()
    End Sub

    Private Sub UboutConstantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UboutConstantsToolStripMenuItem.Click
        Dim newFrm As GeoCarb_Constants = New GeoCarb_Constants()
        newFrm.ShowDialog()
    End Sub

    Private Sub ErrorSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSettingToolStripMenuItem.Click
        Dim newFrm As SimpleErrors = New SimpleErrors()
        newFrm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Reads the model error table from the system folder, with five fields per record: age, CO2
    ''' minus, CO2 plus, O2 minus and O2 plus. Error_Lines holds the number of records read, or 0 if
    ''' reading fails.
    ''' </summary>
    Private Sub Load_Royer_Errors()
        Dim OpenErrors, line As String
        Dim i, aa As Integer
        Try
            aa = FreeFile()
            OpenErrors = gm_pat & "\system\" & "Errors2014model.csv"

            FileOpen(aa, OpenErrors, OpenMode.Input)
            line = LineInput(aa)
            i = 1
            Do While Not EOF(aa)
                Input(aa, line)
                ErrorAge(i) = Val(line)
                Input(aa, line)
                CO2minus(i) = Val(line)
                Input(aa, line)
                CO2plus(i) = Val(line)
                Input(aa, line)
                O2minus(i) = Val(line)
                Input(aa, line)
                O2plus(i) = Val(line)

                i = i + 1
            Loop
            Error_Lines = i - 1
            FileClose()

        Catch ex As Exception
            FileClose()
            Error_Lines = 0
            TextBox1.Text = "ERROR READING FILE"
        End Try
    End Sub

End Class
