' Drives an external carbon-cycle model from a Windows form and charts its CO2 and O2 output. On
' load it sets the working folder, loads its lookup data and draws the current model. A button
' click rewrites the R script template, runs it through a batch file and reads the results back.
' With error bounds on, the run is repeated with inputs shifted down and then up by a percentage,
' and the three curves are written to a CSV and plotted. The input CSVs are swapped in and
' restored through "_ORIGINAL" copies, so the working files hold their starting contents when a
' run ends. A separate routine bins a proxy file by age and writes each bin's mean and confidence
' range.
Imports System.IO
Imports System.Windows.Forms
Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    Private Sub GeoCarbModels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing first means no leftover clipboard text is still present when the form's later
        ' code runs.
        My.Computer.Clipboard.Clear() 'sometime clipboard had in unwanted text

        'SET YOUR WORKING DICTIONARY HERE 
        ChDir(My.Application.Info.DirectoryPath)
        ' ChDir only changes the directory within a drive, so ChDrive is also needed when the
        ' program sits on another drive. Relative paths then resolve against the application
        ' folder.
        ChDrive(My.Application.Info.DirectoryPath)
        gm_pat = My.Application.Info.DirectoryPath
        ' When running from one particular build folder, the data is taken from a fixed install
        ' folder instead. Every later path is built from gm_pat, so this one assignment moves them
        ' all.
        If gm_pat = "C:\VS2022_Programs\GEOCARB_NET_FreeBe\bin" Then gm_pat = "c:\Geocarb_Net"
        ' CStr uses the current culture, so 0.5 becomes "0.5" or "0,5". The second character shows
        ' which decimal separator the system uses.
        If Mid(CStr(0.5), 2, 1) <> "." Then
            MsgBox("The decimal point should the dot '.', but for some countries it is set to ','.  Some functions in this program may not work properly with your system setting.  You should change the REGIONAL SETTING in the CONTROL PANEL", MsgBoxStyle.Critical, "Warning")
        End If
        Chart1.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        ' The first chart is sized to 95% of the form's width and fills 95% of its height below
        ' its own top edge.
        Chart1.Width = CInt(Me.Width * 0.95)
        Chart1.Height = CInt((Me.Height * 0.95) - Chart1.Top)
        Chart2.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Chart2.Width = Chart1.Width

        ' Each loader fills shared arrays and choices that the model setup and drawing code read
        ' later, so they must all run before Model_draw at the end of this method.
        Load_Royer_Errors()
        load_climate_thresholds()
        load_fSR_choices()
        load_weathering_choice()
        Open_CO2_O2_Library()
        Load_SST()
        Load_d13Smooth()
        load_NEOCARBSULF_choices()

        SystemFile = gm_pat + "\RShell_GEOCARB.bat"
        Dim Condition As String
        ' Dir returns an empty string when the file is missing. In that case SystemFileText keeps
        ' its previous value.
        Condition = Dir(SystemFile, FileAttribute.Normal)
        If Condition <> "" Then
            Dim FileN As Integer
            FileN = FreeFile()
            FileOpen(FileN, SystemFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
            ' Only the first line of the batch file is read.
            SystemFileText = LineInput(FileN)
            ' FileClose with no argument closes every file opened with FileOpen, not just FileN.
            FileClose()

        End If

        CO2_Error_File = gm_pat + "\Output\CO2_Error_File.csv"

        check_climate_sensitivity()
        ' Only these listed indices of PRed are set here; all others keep their prior values.
        PRed(5) = 82
        PRed(7) = 80
        PRed(9) = 84
        PRed(11) = 20
        PRed(15) = 55
        PRed(19) = 60
        PRed(23) = 55
        PRed(29) = 75
        PRed(31) = 65
        PRed(33) = 55

        ' Value is set before Minimum and Maximum, and 6 already lies inside 3..6. With an
        ' increment of 1.5 the arrows step through 3, 4.5 and 6.
        NumericUpDown1.Value = 6
        NumericUpDown1.DecimalPlaces = 1
        NumericUpDown1.Minimum = 3
        NumericUpDown1.Maximum = 6
        NumericUpDown1.Increment = 1.5D

        ' Drawing runs last, after every table and setting above has been loaded.
        Model_draw()


    End Sub

    ''' <summary>
    ''' Groups proxy rows into 10-unit age bins centred on 0, 10, …, 470. For each bin it stores the
    ''' mean, sample sigma, count and standard error in vgp, then writes one CSV row per bin.
    ''' </summary>
    Private Sub BinData()
        Dim N, Bin, StepTime, N_Proxy, YRMAX, count As Integer
        ' Rows are stored from index 1, so a file can fill at most 8000 entries.
        Dim Age(8000), d13C(8000), Record(8000) As Double
        Dim FileN As Integer
        Dim FileName As String
        Dim line As String
        StepTime = 10
        Bin = 10
        YRMAX = StepTime * 47
        FileName = gm_pat + "\Proxies\All_Proxies_2023_VettedCenozoic.csv"
        FileN = FreeFile()
        FileOpen(FileN, FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default)

        Dim Scrap As String
        Dim TotalBins As Integer

        ' Skips the header line. Each later record is read as three comma-separated fields: age,
        ' an unused field and the value being binned.
        Scrap = LineInput(FileN)  ' header

        N = 1
        While Not EOF(FileN)
            Input(FileN, line)
            Age(N) = Val(line)
            Input(FileN, line)
            Scrap = line
            Input(FileN, line)
            d13C(N) = Val(line)
            N = N + 1
        End While


        ' N ends one past the last row stored, so TotalBins is the number of data rows.
        TotalBins = N - 1

        FileClose(FileN)

        N_Proxy = 1
        For N = 0 To YRMAX Step StepTime
            count = 1
            For I = 1 To TotalBins
                ' Each bin is half-open, from N-5 (exclusive) to N+5 (inclusive). For example,
                ' ages 14.9 and 15.0 fall in the bin at 10, while 15.1 goes to the bin at 20.
                If (Age(I) > N - Bin / 2 And Age(I) <= N + Bin / 2) Then
                    Record(count) = d13C(I)
                    count = count + 1
                End If
            Next
            ' count starts at 1 and is advanced after each store, so subtracting one gives the
            ' number of values found.
            count = count - 1
            Dim CO2vgp, CO2_One_Sigma As Double
            ' Bins with fewer than two values get no vgp column. Mean_Bins divides by count-1, and
            ' one value has no sample sigma, so such ages are missing from the output.
            If count > 1 Then
                Mean_Bins(count, Record, CO2vgp, CO2_One_Sigma)
                vgp(1, N_Proxy) = CO2vgp
                vgp(2, N_Proxy) = CO2_One_Sigma
                vgp(3, N_Proxy) = count
                ' vgp row 4 is the standard error, sigma/sqrt(n). Row 10 holds the bin-centre age.
                vgp(4, N_Proxy) = CO2_One_Sigma / Math.Sqrt(count)
                vgp(10, N_Proxy) = N
                N_Proxy = N_Proxy + 1
            ElseIf count = 1 Then
            End If
        Next

        Dim filenc As String
        Dim fileno As Integer
        Dim mynumber As Integer
        ' N_Proxy was advanced after each stored bin, so this is the number of bins written.
        mynumber = N_Proxy - 1

        filenc = gm_pat + "\output\"
        filenc = filenc + "TimeStep " + StepTime.ToString + " Bin " + Bin.ToString + ".csv"

        fileno = FreeFile()
        FileOpen(fileno, filenc, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        ' Next line create the column names in the file opened
        line = "Age,Mean CO2,Low,HIgh,St.Error,St.DEV,N"
        PrintLine(fileno, line)
        Dim J As Integer

        For J = 1 To mynumber  'N_Proxy - 1
            line = ""
            line = line + vgp(10, J).ToString + ","
            line = line + vgp(1, J).ToString + ","
            ' Low and High are the mean ± 1.96 standard errors. For example, a mean of 2.0 with an
            ' SE of 0.1 gives 1.804 and 2.196.
            line = line + (vgp(1, J) - vgp(4, J) * 1.96).ToString + ","
            line = line + (vgp(1, J) + vgp(4, J) * 1.96).ToString + ","
            line = line + vgp(4, J).ToString + ","
            line = line + vgp(2, J).ToString + ","
            line = line + vgp(3, J).ToString
            PrintLine(fileno, line)
        Next

        FileClose(fileno)

    End Sub

    ''' <summary>
    ''' Welford's update needs N_Proxy ≥ 2 for the final division. BinData only calls it with counts
    ''' above one. Values are read from CO2(1) to CO2(N_Proxy).
    ''' </summary>
    Private Sub Mean_Bins(ByVal N_Proxy As Integer, _
                          ByVal CO2() As Double, _
                          ByRef CO2Mean As Double, _
                          ByRef CO2_One_Sigma As Double)

        ' ************************************************** ************************************************* ********
        ' **  Function to calculate incremental mean and standard deviation of data cloud using Welford on-line
        ' **            algorithm for calculating statistics.
        ' ************************************************** ************************************************* ********
        Dim J, N As Integer
        Dim Delta_N As Double
        Dim Var_N As Double
        Dim Mean_1 As Double
        Dim M2_1 As Double
        Mean_1 = 0
        M2_1 = 0
        N = 0
        For J = 1 To N_Proxy
            N = N + 1
            Delta_N = CO2(J) - Mean_1
            Mean_1 = Mean_1 + Delta_N / N
            ' M2 gathers the squared deviations using the old and new mean. For the values 2 then
            ' 4, the mean goes 2→3 and M2 goes 0→2, giving a variance of 2/1 and a sigma of about
            ' 1.414.
            M2_1 = M2_1 + Delta_N * (CO2(J) - Mean_1)
        Next J
        CO2Mean = Mean_1
        Var_N = M2_1 / (N_Proxy - 1)
        CO2_One_Sigma = Math.Sqrt(Var_N)


    End Sub

    ''' <summary>
    ''' liblocation is joined to the file names directly, so it must end with a path separator.
    ''' </summary>
    Private Sub Delete_Copy(ByVal liblocation As String, ByVal textmessage As String)

        Dim copyarrayfile As String
        copyarrayfile = liblocation + "GEOCARB_input_arrays.csv"
        Dim copysummaryFile As String
        copysummaryFile = liblocation + "GEOCARB_input_summaries.csv"
        Dim geoarrayfile As String
        geoarrayfile = gm_pat + "\GEOCARB_input_arrays.csv"
        Dim geosummaryfile As String
        geosummaryfile = gm_pat + "\GEOCARB_input_summaries.csv"
        ' copy model input file into my geocarb
        ' The working inputs are removed only when liblocation holds both files to replace them.
        If File.Exists(copyarrayfile) And File.Exists(copysummaryFile) Then
            ' File.Copy without overwrite throws if the target exists, so both working files are
            ' deleted first.
            File.Delete(geoarrayfile)
            File.Delete(geosummaryfile)
            File.Copy(copyarrayfile, geoarrayfile)
            File.Copy(copysummaryFile, geosummaryfile)
        End If

    End Sub

    ''' <summary>
    ''' A run stops at once if a working CSV is locked. Otherwise it runs either three model passes
    ''' (central, shifted one way, shifted the other), one Monte Carlo pass with tuned errors, or a
    ''' single plain pass. The result is then snapshotted into the Last* arrays.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim N As Integer
        Dim GeoIn22, GeoIn18, GeoIn28, GeoIn14, GeoIn32, GeoIn8 As Double
        Dim GeoIn30 As Double
        Dim temp_PerError As Double
        Dim fromfile, tofile, deletefile As String
        Dim fileState As String = "closed"

        ' The error percentage is read once here, so both perturbation passes use the same value.
        temp_PerError = PercentageError
        TextBox1.Text = ""
        CheckOpenFile(fileState)

        If fileState = "open" Then
            Exit Sub
        End If

        ' Checking the box also enables it, so the control stays usable after a run.
        CheckMODEL.Checked = True
        CheckMODEL.Enabled = True

        ' ************************************************** ************************************************* **
        ' **  Setup for the Code to Just Draw the Model from existing GEOCARB_OUT.csv file 
        ' ********************************************************** ********************************************* **


        If Errors.Checked Then
            ' Baseline pass: ErrorRange 0 with unmodified inputs. Its age, CO2 and O2 become
            ' CO2_Plot rows 1, 2 and 5.
            ErrorRange = 0
            Run_model()
            For I = 1 To GEOCARB_OUT_Lines
                CO2_Plot(1, I) = GeoAge(I)
                CO2_Plot(2, I) = GeoCO2(I)
                CO2_Plot(5, I) = GeoO2(I)
            Next
            fromfile = gm_pat + "\GEOCARB_input_arrays.csv"
            tofile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
            deletefile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
            ' This backup is what later passes restore from, so each perturbation starts from the
            ' unmodified arrays rather than building on the previous shift.
            Copy_File(fromfile, tofile, deletefile) ' save original

            ' In the next 3 lines i open geocarb_in.csv

            open_geocarb_par()

            For N = 1 To GeoIn_Lines - 1
                GeoIn22 = GeoIn(22, N)
                GeoIn18 = GeoIn(18, N)
                GeoIn28 = GeoIn(28, N)
                GeoIn14 = GeoIn(14, N)
                GeoIn32 = GeoIn(32, N)
                GeoIn8 = GeoIn(8, N)
                GeoIn30 = GeoIn(30, N)

                ' Next line  is the calculation of the new value
                ' the new value should be entered into the file that is saved
                If fSR Then GeoIn(30, N) = GeoIn30 + GeoIn30 * temp_PerError / 100 ' Volcanic Outgassing
                If fC Then GeoIn(32, N) = GeoIn32 + GeoIn32 * temp_PerError / 100 ' Volcanic Outgassing
                If fAW_fA Then GeoIn(18, N) = GeoIn18 - GeoIn18 * temp_PerError / 100
                If fA Then GeoIn(14, N) = GeoIn14 - GeoIn14 * temp_PerError / 100
                ' If temp_PerError >0 we have a dircet relation between volcanism and montane areas (buring organic C)
                'otherwise this should be the opposite temp_PerError<0

                If GEOG Then GeoIn(28, N) = GeoIn28 - Math.Abs(GeoIn28) * temp_PerError / 100
                If fD Then GeoIn(22, N) = GeoIn22 - Math.Abs(GeoIn22) * temp_PerError / 100
                If fR Then GeoIn(8, N) = GeoIn8 - Math.Abs(GeoIn8) * temp_PerError / 100

            Next
            Save_Geocarb_Par()

            ' In the next 2 lines i open  GEOCARB_input_summaries.csv with plus/minus defined values
            ' these values are transformed in arrays as function of age
            ErrorRange = 1
            ' ErrorRange is 1 for this pass. The -1 direction is passed to the summaries routine,
            ' whose output file is then swapped in as the working summaries below.
            open_save_constants_with_errors(temp_PerError, -1)
            ' the next line copy the default value file in GEOCARB_input_summaries_ORIGINAL.csv
            fromfile = gm_pat + "\GEOCARB_input_summaries.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            Copy_File(fromfile, tofile, deletefile)

            ' the next lines copy GEOCARB_input_summaries_PLUS_MINUS_Errors.csv in 
            '  GEOCARB_input_summaries.csv because the filename is default for GEOCARB
            fromfile = gm_pat + "\GEOCARB_input_summaries_PLUS_MINUS_Errors.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
            Copy_File(fromfile, tofile, deletefile)
            ' The result of this first shifted pass fills CO2_Plot row 3, which the plot and CSV
            ' later treat as the high bound.
            Run_same_model()
            For I = 1 To GEOCARB_OUT_Lines
                CO2_Plot(3, I) = GeoCO2(I)
            Next

            fromfile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
            tofile = gm_pat + "\GEOCARB_input_arrays.csv"
            deletefile = gm_pat + "\GEOCARB_input_arrays.csv"
            ' The arrays are restored before reopening so the opposite shift below starts from the
            ' unmodified values.
            Copy_File(fromfile, tofile, deletefile)

            open_geocarb_par()

            For N = 1 To GeoIn_Lines - 1
                GeoIn22 = GeoIn(22, N)
                GeoIn18 = GeoIn(18, N)
                GeoIn28 = GeoIn(28, N)
                GeoIn14 = GeoIn(14, N)
                GeoIn32 = GeoIn(32, N)
                GeoIn8 = GeoIn(8, N)
                GeoIn30 = GeoIn(30, N)

                ' ceck minus/plus
                ' minus change here 
                ' Statement below work if temp_PerError is setted negative for minus variation
                ' but the Monte Carlo system was requested
                If fSR Then GeoIn(30, N) = GeoIn30 - GeoIn30 * temp_PerError / 100 ' Volcanic Outgassing
                If fC Then GeoIn(32, N) = GeoIn32 - GeoIn32 * temp_PerError / 100 ' Volcanic Outgassing
                If fAW_fA Then GeoIn(18, N) = GeoIn18 + GeoIn18 * temp_PerError / 100 ' ' montane 
                If fA Then GeoIn(14, N) = GeoIn14 + GeoIn14 * temp_PerError / 100
                ' other variable
                If GEOG Then GeoIn(28, N) = GeoIn28 + Math.Abs(GeoIn28) * temp_PerError / 100
                If fD Then GeoIn(22, N) = GeoIn22 + Math.Abs(GeoIn22) * temp_PerError / 100
                If fR Then GeoIn(8, N) = GeoIn8 + Math.Abs(GeoIn8) * temp_PerError / 100
            Next
            Save_Geocarb_Par()

            ' Off to here the system works!!!
            ErrorRange = 2

            ' the next line copy the default value file in GEOCARB_input_summaries_ORIGINAL.csv
            fromfile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
            ' The summaries are restored before the +1 call, so its input is the unmodified file.
            Copy_File(fromfile, tofile, deletefile)

            open_save_constants_with_errors(temp_PerError, 1)

            ' the next line copy the default value file in GEOCARB_input_summaries_ORIGINAL.csv
            fromfile = gm_pat + "\GEOCARB_input_summaries.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            Copy_File(fromfile, tofile, deletefile)

            ' the next lines copy GEOCARB_input_summaries_PLUS_MINUS_Errors.csv in 
            '  GEOCARB_input_summaries.csv because the filename is default for GEOCARB
            fromfile = gm_pat + "\GEOCARB_input_summaries_PLUS_MINUS_Errors.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
            Copy_File(fromfile, tofile, deletefile)

            ' The second shifted pass fills CO2_Plot row 4, used as the low bound.
            Run_same_model()
            For I = 1 To GEOCARB_OUT_Lines
                CO2_Plot(4, I) = GeoCO2(I)
            Next

            ' the next lines re open the original geocarb_in.csv file

            fromfile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
            tofile = gm_pat + "\GEOCARB_input_arrays.csv"
            deletefile = gm_pat + "\GEOCARB_input_arrays.csv"
            ' Both working files are put back, so the next run reads the unmodified inputs.
            Copy_File(fromfile, tofile, deletefile)

            fromfile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
            tofile = gm_pat + "\GEOCARB_input_summaries.csv"
            deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
            Copy_File(fromfile, tofile, deletefile)
            ErrorRange = -1

            ' The CSV is written from CO2_Plot before plotting, which overwrites the Geo* arrays
            ' from CO2_Plot.
            Write_ExcelFile()

            ' set the values of ClimateSensitivity and GLAC as Modified in the form Climate Sensitivity
            If CLSENSE = True Then
                ClimateSensitivity = TextBox4.Text
                GLAC = TextBox5.Text
                open_geocarb_constants()
            End If


            Plot_Model_With_Errors()
        Else
            ' normal model at 3 X Pal

            If MonteCarlo_RadioButton.Checked Then

                '  NEW E MC codes added here
                ' Choose a random variable as value from 0 to 1
                ' Use normal distribution function using choosen relative_uncertainty

                open_array_to_Makenew_Error()

                fromfile = gm_pat + "\GEOCARB_input_arrays.csv"
                tofile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
                deletefile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
                ' Both working inputs are backed up before the tuned-error summaries replace the
                ' working summaries file.
                Copy_File(fromfile, tofile, deletefile) ' save original

                fromfile = gm_pat + "\GEOCARB_input_summaries.csv"
                tofile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
                deletefile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
                Copy_File(fromfile, tofile, deletefile) ' save original

                fromfile = gm_pat + "\GEOCARB_input_summaries_Tuned_Errors.csv"
                tofile = gm_pat + "\GEOCARB_input_summaries.csv"
                deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
                Copy_File(fromfile, tofile, deletefile)


                '  call new function 

                open_geocarb_par()

                ' Tune_Errors works on the GeoIn arrays loaded just above. Save_Geocarb_Par then
                ' writes them out before the model runs.
                Tune_Errors() ' where substitution of error values in geocarb input files should occur

                Save_Geocarb_Par()

                ' Run_model sees the Monte Carlo button checked and sets the R script's resample
                ' count to 10000.
                Run_model()

                fromfile = gm_pat + "\GEOCARB_input_arrays_ORIGINAL.csv"
                tofile = gm_pat + "\GEOCARB_input_arrays.csv"
                deletefile = gm_pat + "\GEOCARB_input_arrays.csv"
                ' Restoring both backups leaves the working inputs as they were before this
                ' branch.
                Copy_File(fromfile, tofile, deletefile)

                fromfile = gm_pat + "\GEOCARB_input_summaries_ORIGINAL.csv"
                tofile = gm_pat + "\GEOCARB_input_summaries.csv"
                deletefile = gm_pat + "\GEOCARB_input_summaries.csv"
                Copy_File(fromfile, tofile, deletefile)

            Else

                Run_model()

            End If


        End If
        ' Store last CO2 array and lines  

        Last_OUT_Lines = GEOCARB_OUT_Lines
        ' The current output, with its plus and minus errors, is copied into the Last* arrays.
        ' These keep their values after the Geo* arrays are refilled.
        For I = 1 To Last_OUT_Lines
            LastAge(I) = GeoAge(I)
            LastCO2(I) = GeoCO2(I)
            LastErrpluss(I) = Geo_Errpluss(I)
            LastErrminus(I) = Geo_Errminus(I)
            Last02(I) = GeoO2(I)
            LastO_Errpluss(I) = Geo_O_Errpluss(I)
            LastO_Errminus(I) = Geo_O_Errminus(I)
        Next

    End Sub

    ''' <summary>
    ''' Copies the three passes from CO2_Plot back into the Geo* arrays and turns them into
    ''' error-bar lengths. The O2 error bars are set to zero.
    ''' </summary>
    Private Sub Plot_Model_With_Errors()

        Dim I As Integer

        For I = 1 To GEOCARB_OUT_Lines
            GeoAge(I) = CO2_Plot(1, I)
            GeoCO2(I) = CO2_Plot(2, I)
            GeoCO_025(I) = CO2_Plot(4, I)
            GeoCO_0975(I) = CO2_Plot(3, I)
            GeoO2(I) = CO2_Plot(5, I)

            ' For example, a central 1000 with row 3 at 1200 and row 4 at 850 gives a plus bar of
            ' 200 and a minus bar of 150.
            Geo_Errminus(I) = GeoCO2(I) - GeoCO_025(I)
            Geo_Errpluss(I) = GeoCO_0975(I) - GeoCO2(I)
            Geo_O_Errminus(I) = 0
            Geo_O_Errpluss(I) = 0
        Next
        ' After falsify runs, GeoModelPlot is set true so Model_draw includes the model curve.
        falsify()
        GeoModelPlot = True
        Model_draw()


    End Sub

    Private Sub Write_ExcelFile()


        Dim I As Integer
        Dim FileN As Integer
        Dim FnameCO2, LineCO2 As String
        Dim LowBar, HighBar, TotalBar As Double
        Dim Low_CO2 As String
        Dim High_CO2 As String

        FnameCO2 = gm_pat + "\GEOCARB_output.csv"

        ' next lines recorded the present output
        Low_CO2 = "LOW CO2 "
        High_CO2 = "HIGH CO2 "

        Try
            FileN = FreeFile()
            FileOpen(FileN, FnameCO2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)

            ' The LOW column takes CO2_Plot row 4 and the HIGH column takes row 3, matching how
            ' the plot assigns the bounds.
            LineCO2 = "Age (Ma)," & "CO2 (ppm)," & Low_CO2 & "," & High_CO2 & ",ERROR(%),O2 (%)"
            PrintLine(FileN, LineCO2)

            For I = 1 To GEOCARB_OUT_Lines
                LowBar = CO2_Plot(2, I) - CO2_Plot(4, I)
                HighBar = CO2_Plot(3, I) - CO2_Plot(2, I)
                TotalBar = (LowBar + HighBar) / 2
                ' ERROR is the mean half-width as a percent of the central value. For 1000, 850
                ' and 1200 this is (150+200)/2/1000×100 = 17.5. With Double values, a central
                ' value of zero gives Infinity or NaN rather than an exception.
                TotalBar = TotalBar / CO2_Plot(2, I) * 100
                LineCO2 = ""
                LineCO2 = LineCO2 + CO2_Plot(1, I).ToString + ","
                LineCO2 = LineCO2 + CO2_Plot(2, I).ToString + ","
                LineCO2 = LineCO2 + CO2_Plot(4, I).ToString + ","
                LineCO2 = LineCO2 + CO2_Plot(3, I).ToString + ","
                LineCO2 = LineCO2 + TotalBar.ToString + ","
                LineCO2 = LineCO2 + CO2_Plot(5, I).ToString
                PrintLine(FileN, LineCO2)
            Next
            FileClose(FileN)

        Catch ex As Exception

            ' The handle is closed on failure too, so a later FileOpen on the same path isn't
            ' blocked. The message suggests the file may be open in Excel.
            FileClose(FileN)

            TextBox1.Text = "ERROR SAVING: " & FnameCO2 & "  (Open in Excel?)"

        End Try

    End Sub

    ''' <summary>
    ''' Sets fileState to "open" when a working file is held open by another program, so the run stops.
    ''' </summary>
    Private Sub CheckOpenFile(ByRef fileState As String)
        For Each WorkFile As String In {"\GEOCARB_input_arrays.csv", "\GEOCARB_input_summaries.csv", "\GEOCARB_output.csv"}
            If File.Exists(gm_pat & WorkFile) Then
                Try
                    ' FileShare.None fails with an IOException while another process holds the
                    ' file. Missing files are skipped. fileState is never reset to "closed" here,
                    ' so the caller must set it beforehand.
                    File.Open(gm_pat & WorkFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
                Catch ex As IOException
                    fileState = "open"
                    TextBox1.Text = "ERROR OPENING: " & gm_pat & WorkFile & "  (Open in Excel?)"
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' The target is deleted first because File.Copy without overwrite throws if it exists. If the
    ''' source is missing, the target is still deleted and nothing replaces it.
    ''' </summary>
    Private Sub Copy_File(ByVal FCopy, ByVal FNew, ByVal FDelete)

        If File.Exists(FDelete) Then
            File.Delete(FDelete)
        End If
        If File.Exists(FCopy) Then
            File.Copy(FCopy, FNew)
        End If


    End Sub

    ''' <summary>
    ''' Copies the R template to GEOCARB_LastRun.R with a few lines rewritten, runs the batch file,
    ''' then loads the output. The model is drawn only when error bounds are off, because the error
    ''' pass plots later itself.
    ''' </summary>
    Private Sub Run_model()

        Dim FileN, FileNR, I As Integer
        Dim Climate As Integer

        ChDir(gm_pat)

        Me.TextBox1.BackColor = System.Drawing.Color.White

        Cursor.Current = Cursors.WaitCursor

        ' Modify code according to MonteCarlo radio button


        FileN = FreeFile()
        FileOpen(FileN, gm_pat + "\GEOCARB_2022.R", OpenMode.Input, OpenAccess.Default, OpenShare.Default)

        FileNR = FreeFile()
        FileOpen(FileNR, gm_pat + "\GEOCARB_LastRun.R", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 1
        Climate = 0
        While Not EOF(FileN)
            R_code_line(I) = LineInput(FileN)
            ' modify the number of iterations
            If Mid(R_code_line(I), 1, 9) = "resampleN" Then
                If MonteCarlo_RadioButton.Checked Then
                    R_code_line(I) = "resampleN <- 10000"
                Else
                    R_code_line(I) = "resampleN <- 1"
                End If
            End If
            ' Any line starting with "Godderis" is forced to TRUE whatever the template says.
            If Mid(R_code_line(I), 1, 8) = "Godderis" Then
                R_code_line(I) = "Godderis <- TRUE"
            End If

            ' Climate is set by the "#VAR3" marker line, which is printed unchanged. The line
            ' after it is then replaced with the glacial-interval condition. CheckBox6 adds the
            ' 440–450 interval.
            If Climate = 1 Then
                If CheckBox6.Checked Then
                    R_code_line(I) = "if ((t<=450 & t>=440) || (t<=330 & t>=260) || t<=40) { #for glacial periods between 260 and 330 Myrs ago and between 35 and 0 Myrs ago; BASIC code calls for a 270-340 Myrs ago interval, but see Fielding et al 2008 (GSA Special Paper 441: 343-354) for justification"
                Else
                    R_code_line(I) = "if ((t<=330 & t>=260) || t<=40) { #for glacial periods between 260 and 330 Myrs ago and between 35 and 0 Myrs ago; BASIC code calls for a 270-340 Myrs ago interval, but see Fielding et al 2008 (GSA Special Paper 441: 343-354) for justification"
                End If
                Climate = 0
            End If
            ' The check comes after the replacement step, so the marker only affects the following
            ' line. Setting Climate back to 0 above limits the replacement to that one line.
            If Trim(R_code_line(I)) = "#VAR3" Then Climate = 1

            PrintLine(FileNR, R_code_line(I))
            I = I + 1
        End While
        ' R_Code_N is the number of template lines read into R_code_line.
        R_Code_N = I - 1

        ' FileClose with no arguments closes both the template and the rewritten script before the
        ' batch file runs.
        FileClose()

        ' The final True makes Shell wait for the batch file to exit, so open_model reads the
        ' finished output rather than a partial or old one.
        Shell(gm_pat + "\RShell_GEOCARB.bat", AppWinStyle.MinimizedFocus, True)

        Cursor.Current = Cursors.Arrow
        falsify()
        open_model()
        If Errors.Checked = False Then
            GeoModelPlot = True
            Model_draw()
        End If

    End Sub
End Class
