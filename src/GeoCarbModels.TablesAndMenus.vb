Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Runtime.InteropServices.Marshal
Imports dotnetCHARTING.WinForms
Imports System.IO
Imports System.Math
Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every table loader here follows one pattern. It skips the title line and reads a fixed
    ''' number of fields per row into slots 1..n of a row index that starts at 1. It then sets the
    ''' count to the rows read, or to 0 on any error. Rows stored before an error stay in the array;
    ''' only the count is cleared.
    ''' </summary>
    Private Sub load_climate_thresholds()
        'LOADS GLACIAL THRESHOLD ARRAY
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\system\Glacial_Threshold.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Input reads the next comma- or line-delimited field, not a whole line. A row with
            ' more or fewer than four fields therefore shifts every later value into the wrong
            ' slot.
            Do Until EOF(i_file)
                Input(i_file, s)
                ' Val reads only "." as a decimal point whatever the regional settings. It stops
                ' at the first character it cannot parse and gives 0 for a blank or non-numeric
                ' field, so bad cells load as 0 instead of raising an error.
                OPENSAVE.Glacial_Threshold(1, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Glacial_Threshold(2, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Glacial_Threshold(3, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Glacial_Threshold(4, i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.Glacial_N = i - 1
            ' FileClose with no argument closes every file opened through FileOpen, not only
            ' i_file.
            FileClose()

        Catch
            FileClose()
            OPENSAVE.Glacial_N = 0
            TextBox1.Text = "ERROR READING FILE"
            Exit Sub
        End Try
    End Sub

    Private Sub load_fSR_choices()
        'LOADS LIBRARY ARRAY OF PLATE TECTONIC DEGASSING
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\library\Library_fSR_PLate_Tectonic_Degassing.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold exactly five fields.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.degassing(1, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.degassing(2, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.degassing(3, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.degassing(4, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.degassing(5, i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.fSR_N = i - 1
            FileClose()

        Catch
            FileClose()
            OPENSAVE.fSR_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\library\Library_fSR_PLate_Tectonic_Degassing.csv"
            Exit Sub
        End Try
    End Sub

    Private Sub load_NEOCARBSULF_choices()
        'LOADS LIBRARY PARAMETER ARRAY FROM DMM
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\library\NEOCARBSULF_Weathering_Parameters.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold exactly six fields.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.NEO(1, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.NEO(2, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.NEO(3, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.NEO(4, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.NEO(5, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.NEO(6, i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.NEO_N = i - 1
            FileClose()

        Catch
            FileClose()
            OPENSAVE.NEO_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\library\NEOCARBSULF_Weathering_Parameters.csv"
            Exit Sub
        End Try
    End Sub

    Private Sub load_weathering_choice()
        'LOADS CHOICE OF WEATHERING ARRAY FROM 'Library_Weathering_Arrays_New.csv'
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\library\Library_Weathering_Arrays_New.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold exactly eleven fields.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.Weather(1, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(2, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(3, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(4, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(5, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(6, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(7, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(8, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(9, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(10, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Weather(11, i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.fAW_fA_N = i - 1
            FileClose()

        Catch
            FileClose()
            OPENSAVE.fAW_fA_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\library\Library_Weathering_Arrays_New.csv"
            Exit Sub
        End Try
    End Sub

    Private Sub load_GEOG_choices()
        'LOADS CHOICE OF CO2 GEOGRAPHIC CHOICE
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\Temperature\GEOG from GATs.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold exactly three fields.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.GEOG_GAT(1, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.GEOG_GAT(2, i) = Val(s)
                Input(i_file, s)
                OPENSAVE.GEOG_GAT(3, i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.GEOG_N = i - 1  'CO2 GEOGRAPHIC BOUNDS
            FileClose()

        Catch
            FileClose()
            OPENSAVE.GEOG_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\Temperature\GEOG from GATs.csv"
            Exit Sub
        End Try
    End Sub

    Private Sub Load_SST()
        'LOADS CONTINENTA TEMPERATURES OR ALTERNAIVE GAT LIBRARY
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\Temperature\SST_5Ma_Binns_Latitude 0_30 and GAT_Scotese2021_5Ma_Intervals.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold four fields in this order: age, SST, SST one sigma, GAT.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.SST_Age(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.SST_Temp(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.SST_OneSigma(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.GAT_Temp(i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.SST_N = i - 1
            ' GAT values come from the same rows as SST, so both counts must match.
            OPENSAVE.GAT_N = OPENSAVE.SST_N
            FileClose()

        Catch
            FileClose()
            OPENSAVE.SST_N = 0
            OPENSAVE.GAT_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\Temperature\SST_5Ma_Binns_Latitude 0_30 and GAT_Scotese2021_5Ma_Intervals.csv"
            Exit Sub
        End Try
    End Sub

    Private Sub Load_d13Smooth()
        'LOADS EXPERIMENTAL LIBRARY OF MEAN VALUES,  DOES NOT HAVE UNCERTANITIES SO CAN'T GIVE TO DMM, MIGHT BE GOOD VALUES FOR SENSITIVITY ANAL
        'We can use these values in case they are the ones adopted by the user
        Dim s As String
        Dim i As Integer
        Dim i_file As Integer
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.gm_pat & "\system\Isotope_Time_Series_2023.csv", OpenMode.Input)
            s = LineInput(i_file)  'read titles
            i = 1
            ' Each row must hold five fields in this order: age, d13, d13_30, Sr, d34S.
            Do Until EOF(i_file)
                Input(i_file, s)
                OPENSAVE.d13T_Age(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.d13_Value(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.d13_30Value(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.Sr_Value(i) = Val(s)
                Input(i_file, s)
                OPENSAVE.d34S_Value(i) = Val(s)
                i = i + 1
            Loop
            'Closes file
            OPENSAVE.d13_N = i - 1
            FileClose()

        Catch
            FileClose()
            OPENSAVE.d13_N = 0
            TextBox1.Text = "ERROR READING FILE " & OPENSAVE.gm_pat & "\system\Isotope_Time_Series_2023.csv"
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Each data line of GEOCARB_input_arrays.csv must hold exactly 33 fields. Fields are read in
    ''' sequence, so a short or long line misaligns every value after it.
    ''' </summary>
    Private Sub open_geocarb_par()
        'THIS SUBROUTINE LOADS THE ANNOTATED PARAMETER ROWS IF THEY ARE SPECIFIED IN GEOCARB_input_arrays.CSV
        Dim i_file As Integer
        Dim s As String
        Dim i, j As Integer

        OPENSAVE.GEOCARB_IN_File = OPENSAVE.gm_pat & "\GEOCARB_input_arrays.csv"
        Try
            'Obtains free file identifier and opens file
            i_file = FreeFile()
            FileOpen(i_file, OPENSAVE.GEOCARB_IN_File, OpenMode.Input)
            ' The first line is kept as text in GeoIn_header and is not parsed into GeoIN.
            OPENSAVE.GeoIn_header = LineInput(i_file)  'read DOC top line in GEOCARB_IN
            j = 1
            Do Until EOF(i_file)
                i = 1
                ' Do ... Loop While runs the body before testing, filling columns i = 1 to 33 of
                ' row j.
                Do
                    Input(i_file, s)
                    OPENSAVE.GeoIN(i, j) = Val(s)
                    i = i + 1
                Loop While i < 34
                j = j + 1
            Loop
            ' j is one past the last row read, so a file with only the title line gives 0 lines.
            OPENSAVE.GeoIN_Lines = j - 1
            FileClose(i_file)

        Catch
            FileClose(i_file)
            ' A count of 0 makes the loops in Tune_Errors skip the table entirely.
            OPENSAVE.GeoIN_Lines = 0
            TextBox1.Text = "ERROR READING: " & OPENSAVE.GEOCARB_IN_File & "  (Open in Excel?)"
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Scales the uncertainty columns of GeoIN in place, so every call compounds on the last.
    ''' Nothing here restores the values loaded by open_geocarb_par. PRed holds the percentage
    ''' removed, so each column keeps (100 - PRed)/100 of its value.
    ''' </summary>
    Private Sub Tune_Errors()
        'THIS SUBROUTINE ALLOWS THE USER TO REDUCE ARRAY ERRORS FOR SENSITIVITY ANALYSIS
        'IT RECOPIES THE MAIN ARRAY AND REDUCES UNCERTANITIES BY GIVEN SOME REDUCTION PCT

        Dim i, k As Integer
        'ADD A SPECIFIC REDUCTION PERCENTAGE FOR EACH ARRAY OF PARAMETERS ARRAY
        OPENSAVE.PRed(5) = 82 'SST NOW TAKEN FROM THERMOCLINE AND/OR GAT
        OPENSAVE.PRed(7) = 80 'Pmax comes from Faq
        OPENSAVE.PRed(9) = 84 'Equator to Pole SST Deg C    change from 88 (UNITLESS REDUCTION)
        OPENSAVE.PRed(11) = 20 ' Obl      REDUCE Obliquity uncertanity
        OPENSAVE.PRed(15) = 55 'Decrease Sediment Thickness uncertanity from Peyser and Poulsen (2008)
        OPENSAVE.PRed(19) = 60 'Percent oxidation of POC by O2. -Decrease uncertanity by %
        OPENSAVE.PRed(23) = 55 'Rebuild CO3 potential from Peyser and Poulson
        OPENSAVE.PRed(29) = 75 'Tec Effect - Tune model 7 and 8, rock ages and SR
        OPENSAVE.PRed(31) = 65 ' CO3 Ion by Temperature, tune model 7 and 8
        OPENSAVE.PRed(33) = 55 'Sed Diss Burial, tune models 7 and 8

        ' First pass covers columns 5, 7, 9, 11, 15, 19, 23, 29, 31 and 33. With PRed(5) = 82,
        ' column 5 keeps 18 percent, so a value of 10 becomes 1.8.
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(5, i) = OPENSAVE.GeoIN(5, i) * ((100 - OPENSAVE.PRed(5)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(7, i) = OPENSAVE.GeoIN(7, i) * ((100 - OPENSAVE.PRed(7)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(9, i) = OPENSAVE.GeoIN(9, i) * ((100 - OPENSAVE.PRed(9)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(11, i) = OPENSAVE.GeoIN(11, i) * ((100 - OPENSAVE.PRed(11)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(15, i) = OPENSAVE.GeoIN(15, i) * ((100 - OPENSAVE.PRed(15)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(19, i) = OPENSAVE.GeoIN(19, i) * ((100 - OPENSAVE.PRed(19)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(23, i) = OPENSAVE.GeoIN(23, i) * ((100 - OPENSAVE.PRed(23)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(29, i) = OPENSAVE.GeoIN(29, i) * ((100 - OPENSAVE.PRed(29)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(31, i) = OPENSAVE.GeoIN(31, i) * ((100 - OPENSAVE.PRed(31)) / 100)
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(33, i) = OPENSAVE.GeoIN(33, i) * ((100 - OPENSAVE.PRed(33)) / 100)
        Next

        'SHIFT STAR START UP
        k = 25
        ' Second pass multiplies the same ten columns by k/100 on top of the first. Column 5 ends
        ' at 0.18 x 0.25 = 0.045 of its loaded value, so 10 becomes 0.45. When GeoIN_Lines is 0 no
        ' loop runs and nothing changes.
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(5, i) = OPENSAVE.GeoIN(5, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(7, i) = OPENSAVE.GeoIN(7, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(9, i) = OPENSAVE.GeoIN(9, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(11, i) = OPENSAVE.GeoIN(11, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(15, i) = OPENSAVE.GeoIN(15, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(19, i) = OPENSAVE.GeoIN(19, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(23, i) = OPENSAVE.GeoIN(23, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(29, i) = OPENSAVE.GeoIN(29, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(31, i) = OPENSAVE.GeoIN(31, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(33, i) = OPENSAVE.GeoIN(33, i) * k / 100
        Next

        ' Columns 3 and 25 get only the k/100 factor and no PRed reduction, so a value of 8
        ' becomes 2.
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(3, i) = OPENSAVE.GeoIN(3, i) * k / 100
        Next
        For i = 1 To OPENSAVE.GeoIN_Lines Step 1
            OPENSAVE.GeoIN(25, i) = OPENSAVE.GeoIN(25, i) * k / 100
        Next

    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Load

    End Sub


    Private Sub LentonEtAl2017HYBRIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TrackLastOperation()
        'This subroutine keeps a record pf the run mode in ths last run
        'The simple runs only really change indices and error flags
        'Any drawing changes will need a complete model run cycle

    End Sub

    ''' <summary>
    ''' Redraws the charts on every size change. That includes each step of a drag-resize and
    ''' minimise or restore, so Model_draw runs many times in a row.
    ''' </summary>
    Private Sub GeoCarbModels_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Model_draw()
    End Sub

    ''' <summary>
    ''' The bitmap uses the form's outer Width and Height, so the image includes the border and
    ''' title bar. DrawToBitmap renders the form's own controls rather than copying screen pixels.
    ''' </summary>
    Private Sub SaveToBitmapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToBitmapToolStripMenuItem.Click
        ' Creates a SaveFileDialog to request a path and file name to save to.
        Dim saveFile1 As New SaveFileDialog()

        ' Creates a Bitmap and draws the form to the Bitmap.
        Dim bmpFormImage As New Bitmap(Me.Width, Me.Height)
        saveFile1.Title = "Save entire screen to BMP file"
        saveFile1.Filter = "Supported Formats|*.bmp|Image files (*.bmp)|*.bmp"
        saveFile1.CheckFileExists = False
        saveFile1.FileName = "Screenshot"

        ' If the file name is not an empty string open it for saving.
        If saveFile1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.DrawToBitmap(bmpFormImage, New Rectangle(0, 0, Me.Width, Me.Height))
            bmpFormImage.Save(saveFile1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        bmpFormImage.Dispose()

    End Sub

    Private Sub AsJPEGFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsJPEGFileToolStripMenuItem.Click
        SaveGraph(ImageFormat.Jpg, "JPEG files (*.jpg)|*.jpg")
    End Sub

    Private Sub AsPDFFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsPDFFileToolStripMenuItem.Click
        SaveGraph(ImageFormat.Pdf, "PDF files (*.pdf)|*.pdf")
    End Sub

    Private Sub AsWmFFilevectorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsWmFFilevectorToolStripMenuItem.Click
        SaveGraph(ImageFormat.Wmf, "Windows metafiles (*.wmf)|*.wmf")
    End Sub

    ''' <summary>
    ''' Writes the chart area, Chart2 above Chart1, to a file of the given format.
    ''' </summary>
    Private Sub SaveGraph(ByVal Format As ImageFormat, ByVal Filter As String)
        Dim saveFile1 As New SaveFileDialog()
        saveFile1.Title = "Save graph"
        saveFile1.Filter = Filter
        saveFile1.FileName = "Graph"
        If saveFile1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim GraphImage As New Bitmap(Chart1.Width, Chart2.Height + Chart1.Height)
            Using G As Graphics = Graphics.FromImage(GraphImage)
                G.DrawImage(Chart2.GetChartBitmap(), 0, 0)
                G.DrawImage(Chart1.GetChartBitmap(), 0, Chart2.Height)
            End Using
            Chart1.ImageFormat = Format
            Chart1.SaveImage(saveFile1.FileName, GraphImage)
            GraphImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes every plotted point of both charts to a CSV file: chart, series, age, value and the
    ''' error offsets of its bars.
    ''' </summary>
    Private Sub SaveAllPlottedDataToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllPlottedDataToExcelToolStripMenuItem.Click
        Dim saveFile1 As New SaveFileDialog()
        saveFile1.Title = "Save all plotted data"
        saveFile1.Filter = "CSV files (*.csv)|*.csv"
        saveFile1.FileName = "Plotted_Data"
        If saveFile1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim FileN As Integer = FreeFile()
            FileOpen(FileN, saveFile1.FileName, OpenMode.Output)
            PrintLine(FileN, "Chart,Series,Age (Ma),Value,Error plus,Error minus")
            For Each Plotted As Chart In {Chart1, Chart2}
                For S = 0 To Plotted.SeriesCollection.Count - 1
                    For Each Point As Element In Plotted.SeriesCollection(S).Elements
                        Dim LineOut As String = Plotted.Name & "," & (S + 1).ToString & "," & (Point.XValue * -1.0).ToString & "," & Point.YValue.ToString
                        For Each Bar As SubValue In Point.SubValues
                            LineOut = LineOut & "," & Bar.Offset.ToString
                        Next
                        PrintLine(FileN, LineOut)
                    Next
                Next
            Next
            FileClose(FileN)
        End If
    End Sub

    Private Sub OpenModelOutputInEXCELToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenModelOutputInEXCELToolStripMenuItem.Click
        System.Diagnostics.Process.Start(gm_pat & "\GEOCARB_output.csv")
    End Sub

    Private Sub MapsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapsToolStripMenuItem.Click
        MapToShow = gm_pat & "\Maps\Map.pdf"
        System.Diagnostics.Process.Start(MapToShow)
    End Sub

    Private Sub RestoreSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreSystemToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Model presets all follow one order. The Errors and CheckBox6 options are cleared first so
    ''' Run_model runs with them off. check_climate_sensitivity is called only after Run_model
    ''' returns.
    ''' </summary>
    Private Sub RoyerEtAl2014ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoyerEtAl2014ToolStripMenuItem.Click

        'Model Royer Et Al 2014=================================================================================================================================
        'Heading: set up model parameters (titles)
        'Once the user reads in model data, he can change entries.
        'Source path of model

        Dim Model_Path As String
        Dim Copy_label As String
        Model_Path = gm_pat & "\Library\Royer2014\"                         'Source
        Copy_label = "Original Royer et al. (2014) saved as "

        'Which forcing library is invoked
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(Model_Path, Copy_label)
        Run_model()
        OPENSAVE.check_climate_sensitivity()

    End Sub

    Private Sub MarcillyEtAl2021M12ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcillyEtAl2021M12ToolStripMenuItem.Click
        'Model Marcilly Et Al 2021=================================================================================================================================
        'Heading: set up model parameters (titles)
        'Once the user reads in model data, he can change entries.
        'Source path of model
        Dim Model_Path As String
        Dim Copy_label As String
        Model_Path = gm_pat & "\Library\M12\"                         'Source

        Copy_label = "Original Marcilly et al. (2021) MODEL 12 saved as "
        'Which forcing library is invoked
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(Model_Path, Copy_label)
        Run_model()
        OPENSAVE.check_climate_sensitivity()

    End Sub

    Private Sub MarcillyEtAl2021M11ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcillyEtAl2021M11ToolStripMenuItem.Click
        'Model Marcilly Et Al 2021=================================================================================================================================
        'Heading: set up model parameters (titles)
        'Once the user reads in model data, he can change entries.
        'Source path of model
        Dim Model_Path As String
        Dim Copy_label As String
        Model_Path = gm_pat & "\Library\M11\"                         'Source

        Copy_label = "Original Marcilly et al. (2021) MODEL 11 saved as "
        'Which forcing library is invoked
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(Model_Path, Copy_label)
        Run_model()
        OPENSAVE.check_climate_sensitivity()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged

    End Sub

    Private Sub MarcillyEtAl2021M9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcillyEtAl2021M9ToolStripMenuItem.Click

        'Model Marcilly Et Al 2021=================================================================================================================================
        'Heading: set up model parameters (titles)
        'Once the user reads in model data, he can change entries.
        'Source path of model
        Dim Model_Path As String
        Dim Copy_label As String
        Model_Path = gm_pat & "\Library\M9\"                         'Source

        Copy_label = "Original Marcilly et al. (2021) MODEL 9 saved as "
        'Which forcing library is invoked
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(Model_Path, Copy_label)
        Run_model()
        OPENSAVE.check_climate_sensitivity()

    End Sub

    Private Sub MyOwnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyOwnToolStripMenuItem.Click
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(gm_pat & "\Library\MyOwn\", "MyOwn model saved as ")
        Run_model()
        OPENSAVE.check_climate_sensitivity()
    End Sub

    Private Sub LatestModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LatestModelToolStripMenuItem.Click
        Errors.Checked = False
        CheckBox6.Checked = False
        Delete_Copy(gm_pat & "\Library\Latest\", "Latest model saved as ")
        Run_model()
        OPENSAVE.check_climate_sensitivity()
    End Sub

    ''' <summary>
    ''' Button1 runs one mode, the ± error run before Monte Carlo, so ticking one unticks the other;
    ''' unticking the ± error run leaves the plain run.
    ''' </summary>
    Private Sub MonteCarlo_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonteCarlo_RadioButton.CheckedChanged, Errors.CheckedChanged
        If sender Is MonteCarlo_RadioButton AndAlso MonteCarlo_RadioButton.Checked Then Errors.Checked = False
        If sender Is Errors AndAlso Errors.Checked Then MonteCarlo_RadioButton.Checked = False
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A zero, blank or non-numeric entry is reset to 3. Setting Text raises TextChanged again, but
    ''' Val("3") is not 0, so the handler stops there. Negative values pass through unchanged.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Val(TextBox4.Text) = 0 Then TextBox4.Text = "3"
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A zero, blank or non-numeric entry is reset to 2. The second TextChanged raised by this
    ''' assignment ends because Val("2") is not 0. Negative values pass through unchanged.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Val(TextBox5.Text) = 0 Then TextBox5.Text = "2"
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub CheckBox4_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OrganizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrganizeToolStripMenuItem.Click
    End Sub
    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        'This allows the user to move data to an Excel file for scripting and further analysis
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialog1.ShowNewFolderButton = True
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim selectedPath As String
            Dim Source_input As String
            Dim Source_summary As String
            Dim Source_output As String
            Dim Destination_input As String
            Dim Destination_summary As String
            Dim Destination_output As String
            selectedPath = FolderBrowserDialog1.SelectedPath
            Source_input = gm_pat & "\GEOCARB_input_arrays.csv"
            Source_summary = gm_pat & "\GEOCARB_input_summaries.csv"
            Source_output = gm_pat & "\GEOCARB_output.csv"
            Destination_input = selectedPath & "\GEOCARB_input_arrays.csv"
            Destination_summary = selectedPath & "\GEOCARB_input_summaries.csv"
            Destination_output = selectedPath & "\GEOCARB_output.csv"
            ' The destination files are deleted and replaced only when all three sources exist.
            ' Otherwise nothing is copied and no message is shown.
            If System.IO.File.Exists(Source_input) And System.IO.File.Exists(Source_summary) And System.IO.File.Exists(Source_output) Then
                'DELETE CURRENTS
                System.IO.File.Delete(Destination_input)
                System.IO.File.Delete(Destination_summary)
                System.IO.File.Delete(Destination_output)
                System.IO.File.Copy(Source_input, Destination_input)
                System.IO.File.Copy(Source_summary, Destination_summary)
                System.IO.File.Copy(Source_output, Destination_output)
                ' The message lists all three files because they are copied together as one set.
                MessageBox.Show("Copied GEOCARB_input_arrays.csv and GEOCARB_input_summaries.csv and GEOCARB_output.csv  To Directory: " & selectedPath)
            End If
        End If

    End Sub

    Private Sub AddedProxiesPhytoplanktonAndC13PlantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call DoProxies(5, 5)

    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter, GroupBox6.Enter

    End Sub



    Private Sub ChmDocumentationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChmDocumentationToolStripMenuItem.Click
        ' Process.Start opens the file with whatever program Windows associates with its
        ' extension.
        System.Diagnostics.Process.Start(gm_pat & "\Help\GEOCARB_NET (HELP).chm")
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        ' Process.Start opens the file with whatever program Windows associates with its
        ' extension.
        System.Diagnostics.Process.Start(gm_pat & "\Help\GEOCARB_NET (HELP).pdf")
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
