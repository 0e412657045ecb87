''' <summary>
''' Holds the program-wide state as public module fields, plus the routines that move data between
''' those fields and CSV files in the gm_pat folder. Two files are handled. GEOCARB_input_arrays.csv
''' is loaded into the numeric grid GeoIN and written back from it. GEOCARB_input_summaries.csv has
''' its data lines read whole or split into fields, edited in memory, then written back or into
''' derived copies. Writers depend on the matching reader having run first, because the header, line
''' count and target path live in shared fields. All subs but get_one_by_one_parameter catch
''' failures, close the file and write a message to GeoCarbModels.TextBox1.
''' </summary>
Module OPENSAVE
#Region " Control the modal initialisation of GEOCARB"

    Public filename As String
   
    Public I As Integer
    Public J As Integer
    Public SystemFile As String
    Public SystemFileText As String
    Public filevgp As String
    Public vgp(10, 5000) As Double
    ''' <summary>
    ''' Folder path; every file name in the subs below is built as gm_pat, a backslash and the file
    ''' name, so this must be set before any of them runs.
    ''' </summary>
    Public gm_pat As String
    Public GEOCARB_OUT_File As String
    Public GEOCARB_OUT_Header(10) As String
    Public GEOCARB_OUT_Lines As Integer
    Public GeoLine(1500) As Double
    Public GeoErrors As Boolean
    Public GeoAge(10000) As Double
    Public GeoFailed(1500) As Double
    Public GeoCO2(10000) As Double
    Public GeoO2(1500) As Double
    Public Geo_Errpluss(1500) As Double
    Public Geo_Errminus(1500) As Double
    Public Geo_Age_Error(1500) As Double
   
    Public OneSigma(2000) As Double
    Public Proxy_Lines As Integer
    Public GeoModelPlot As Boolean
    Public Geo_O_Errminus(1500) As Double
    Public Geo_O_Errpluss(1500) As Double
    Public PAge(3000) As Double
    Public PCO2(3000) As Double
    Public PErr(3000) As Double
    Public Proxytype(3000) As String
    Public Royer As Boolean
    Public Berner As Boolean
    Public Torsvik As Boolean
    Public Mills_COPSE As Boolean
    Public GEOCLIM As Boolean
    Public MD12 As Boolean
    Public MD12H As Boolean
    Public MD11 As Boolean
    Public MD10 As Boolean
    Public MD9 As Boolean
    Public CS6 As Boolean
    Public CS3 As Boolean
    Public CS4_5 As Boolean
    Public LENTON_COPSE As Boolean
    Public LENTON_HYBRID As Boolean
    Public SCION As Boolean
    Public Calvelia As Boolean
    Public Threshold As Boolean
   
    Public ProxyCO2 As Boolean
    Public ModelCO2 As Boolean
    Public TempData As Boolean
    Public DisplayMode As String
    Public ProxyTemp As String
    Public GEOCARB_IN_File As String
    Public GeoIN_Lines As Integer
    Public GeoIn_header As String
    ''' <summary>
    ''' Filled by open_geocarb_par as GeoIN(column, row), with columns 1 to 33 and rows counted from
    ''' 1, so at most 100 rows fit; index 0 is not used in either dimension here.
    ''' </summary>
    Public GeoIN(35, 100) As Double
    Public ProxySource As String
    Public GI(50) As String
    Public GIParameter As Integer = 30
    Public PercentageError As Double = 4
    Public ErrorRange As Integer = -1
    Public R_Code_N As Integer
    Public Tcancel As Int16
    Public Error_Lines As Integer
    Public Glacial_N As Integer
    Public GEOG_Lines As Integer
    Public GeoCO_025(100) As Double
    Public GeoCO_0975(100) As Double
    Public GeoO_025(100) As Double
    Public GeoO_0975(100) As Double
    Public R_code_line(8000) As String
    Public CO2_Error_File As String
    Public GEOCARB_Constant_File As String
    Public Geo_Constant_Header As String
    Public GeoIN_Constant_Lines As Integer
    Public ErrorAge(1000) As Double
    Public CO2minus(1000) As Double
    Public CO2plus(1000) As Double
    Public O2minus(1000) As Double
    Public O2plus(1000) As Double
    Public Glacial_Threshold(4, 100) As Double
    Public GEOG_Temp(100) As Double
    Public GEOG_Age(100) As Double
    Public fSR As Boolean = True
    Public fC As Boolean = True
    Public fA As Boolean = True
    Public fAW_fA As Boolean = True
    Public fD As Boolean = True
    Public fR As Boolean = True
    Public CO2_Plot(7, 100) As Double
    Public GEOG As Boolean = True
    ''' <summary>
    ''' CLSENSE, ACT, VNV, NV, LIFE, GYM and FERT each switch on the perturbation of one fixed data
    ''' row in open_save_constants_with_errors (rows 22, 13, 15, 16, 18, 19 and 20 in that order);
    ''' all start True.
    ''' </summary>
    Public CLSENSE As Boolean = True
    Public ACT As Boolean = True
    Public VNV As Boolean = True
    Public NV As Boolean = True
    Public LIFE As Boolean = True
    Public GYM As Boolean = True
    Public FERT As Boolean = True
    ''' <summary>
    ''' Scratch space for the leading fields read after a keyword line in open_geocarb_constants and
    ''' check_climate_sensitivity; only slots 1 to 5 are filled.
    ''' </summary>
    Public GeoIN_Constants(11) As String
    ''' <summary>
    ''' Rebuilt summaries lines produced by open_geocarb_constants; they persist between calls, so a
    ''' pass that finds no keyword leaves the previous text in place.
    ''' </summary>
    Public New_CS_Line As String
    Public New_GLAC_Line As String
    ''' <summary>
    ''' Raw data lines of the summaries file, with index 1 the first line after the header; a file
    ''' with more than 100 data lines throws when read into it.
    ''' </summary>
    Public Geo_Constant_LineByLine(100) As String
    ''' <summary>
    ''' Read from the summaries file by check_climate_sensitivity and written into it by
    ''' open_geocarb_constants.
    ''' </summary>
    Public ClimateSensitivity As Double
    Public GLAC As Double
    Public SST_N As Integer
    Public SST_Age(200) As Double
    Public SST_Temp(200) As Double
    Public GAT_N As Integer
    Public GAT_Age(200) As Double
    Public GAT_Temp(200) As Double
    Public SST_GAT As Boolean
    Public SST_OneSigma(200) As Double
    Public JobCol As Integer
    Public JobLines As Integer
    Public Job(100, 200) As String
    Public fSR_N As Integer
    Public MapToShow As String


#End Region

#Region "Control the geocarb input arrays"
    Public changeInputs As String = "no"
    Public degassing(5, 100) As Double

#End Region

#Region "Control the geological 2nd Information table"
    Public Info_File As String
    Public Info_Line As Integer
    Public Info(6, 150) As String

#End Region

#Region "Control the EVA table"
    Public EVA_File As String
    Public EVA_Line As Integer
    Public EVAs(3, 2500) As Double

#End Region

#Region "Control the COAL table"
    Public COAL_File As String
    Public COAL_Line As Integer
    Public COALs(3, 1000) As Double

#End Region

#Region "Control the REEF table"
    Public REEF_File As String
    Public REEF_Line As Integer
    Public REEFs(3, 3500) As Double

#End Region

#Region " Control the weathering and Evolution of life Arrays"
    Public weathering(4, 100) As Double
    Public weathering_N As Integer
    Public GEOG_GAT(3, 100) As Double
    Public GEOG_N As Integer
#End Region

#Region "Control Redfield' ratios"
    Public PRed(50) As Double
#End Region

#Region "Control the Geocarb summary file"
    Public GC(15) As String
    Public GeoCON(12, 100) As String
    Public Length_Header As Integer
    Public GeoCON_by_Lines(100) As String
    Public GeoCON_Lines As Integer
#End Region

#Region "Control the Library Model File Folder"
    Public Library_Lines As Integer
    ''' <summary>
    ''' Declared without a type, so its elements are Object; get_one_by_one_parameter stores six
    ''' fields in GeoPosition(1 to 6, position).
    ''' </summary>
    Public GeoPosition(12, 25)
#End Region

#Region "Control the Library solutions array"
    Public Library_CO2_O2(100, 25) As Double
#End Region



#Region "Control Twitchett 2007 Tables"
    Public LastAge(1500) As Double
    Public LastCO2(1500) As Double
    Public LastErrpluss(1500) As Double
    Public LastErrminus(1500) As Double
    Public Last02(1500) As Double
    Public LastO_Errpluss(1500) As Double
    Public LastO_Errminus(1500) As Double
    Public Last_OUT_Lines
#End Region

#Region "Control Weathering tables - for Testing"

    Public Weather(12, 100) As Double
    Public fAW_fA_N As Integer

#End Region

#Region "Control d13"
    Public d13_N As Integer
    Public d13T_Age(100) As Double
    Public d13_Value(100) As Double
    Public d13_30Value(100) As Double
    Public Sr_Value(100) As Double
    Public d34S_Value(100) As Double
#End Region

#Region "Proxy & Neoproteozoic"
    Public NEO_N As Integer
    Public NEO(6, 100) As Double
#End Region

#Region "Box for LOESS"
    Public LPIA_Start As Double = 330
    Public LPIA_End As Double = 260
    Public ECIA_Start As Double = 40
    Public ECIA_End As Double = 0
    Public LOESS_Low(1000) As Object
    Public LOESS_High(1000) As Object
#End Region

#Region "SUBS"

    ''' <summary>
    ''' Writes a copy of the summaries file to GEOCARB_input_summaries_PLUS_MINUS_Errors.csv, with
    ''' the fifth field of selected data lines changed by Perc_Error percent in the direction and
    ''' size set by PlussMinus; the source file is not rewritten. Each data line is split on its
    ''' first six commas and rebuilt with trimmed fields. The text after the sixth comma is kept as
    ''' it was.
    ''' </summary>
    Sub open_save_constants_with_errors(ByVal Perc_Error As Double, ByVal PlussMinus As Double)

        Dim FileNum As Integer
        Dim FileL As String
        Dim FileL2Name As String
        Dim GeoInLine(7) As String
        Dim GeoInLine_New(80) As String
        Dim OldValue As Double
        Dim PlusMinus_Error As Double

        Dim M As Integer
        Dim M1 As Integer

        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"

        Try

            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            M = 1

            ' Each data line must hold at least six commas; otherwise InStr returns 0, Left
            ' receives -1 and throws, and the Catch reports the file.
            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                FileL = Geo_Constant_LineByLine(M)

                ' Peels off one field per pass: M1 is the comma position, the text before it
                ' becomes the field, and the rest stays in FileL. For "a, b,c" the first pass
                ' yields "a" and leaves "b,c".
                For I = 1 To 6
                    M1 = InStr(FileL, ",")
                    GeoInLine(I) = Trim(Left(FileL, M1 - 1))
                    FileL = Trim(FileL)
                    FileL = Trim(Right(FileL, Len(FileL) - M1))
                Next


                ' M counts data lines from 1, so each test picks a fixed file row. The new value
                ' is OldValue * (1 + Perc_Error / 100 * PlussMinus). With OldValue 3, Perc_Error 4
                ' and PlussMinus -1, the change is -0.12 and the field becomes 2.88. A non-numeric
                ' field reads as 0 through Val and is written back as 0.
                If CLSENSE = True And M = 22 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If

                If ACT = True And M = 13 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If

                If VNV = True And M = 15 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If


                If NV = True And M = 16 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If
              

                If LIFE = True And M = 18 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If


                If GYM = True And M = 19 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If
                If FERT = True And M = 20 Then
                    OldValue = Val(GeoInLine(5))
                    PlusMinus_Error = OldValue * Perc_Error / 100 * PlussMinus
                    GeoInLine(5) = (OldValue + PlusMinus_Error).ToString
                End If
                ' Rows not selected above are rewritten with trimmed fields but unchanged values.
                ' GeoInLine_New stops at index 80, so a longer file throws into the Catch.
                GeoInLine_New(M) = GeoInLine(1) & "," & GeoInLine(2) & "," & GeoInLine(3) & "," & GeoInLine(4) & "," & GeoInLine(5) & "," & GeoInLine(6) & "," & FileL
                M = M + 1

            Loop
            GeoIN_Constant_Lines = M - 1
            FileClose(FileNum)

            ' FileClose above released FileNum, so the same number is reused for the output file.
            FileL2Name = gm_pat & "\" & "GEOCARB_input_summaries_PLUS_MINUS_Errors.csv"
            FileOpen(FileNum, FileL2Name, OpenMode.Output)
            PrintLine(FileNum, Geo_Constant_Header)
            For M = 1 To GeoIN_Constant_Lines
                PrintLine(FileNum, GeoInLine_New(M))
            Next
            FileClose(FileNum)

        Catch
            ' Reached on a read failure and a write failure alike, so the message says SAVING even
            ' when the reading failed.
            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR SAVING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try

    End Sub

    ''' <summary>
    ''' Scans the summaries file for lines starting with FindPar and stores six fields in
    ''' GeoPosition(1 to 6, position). Input continues from the file position after the matched
    ''' line, so those fields come from the data following it, and the text it consumes is never
    ''' seen by LineInput. There is no Try, so a missing file or running out of fields passes the
    ''' exception to the caller.
    ''' </summary>
    Sub get_one_by_one_parameter(ByRef FindPar As String, ByVal position As Integer)
        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"
        Dim FileNum As Integer = FreeFile()
        FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
        Geo_Constant_Header = LineInput(FileNum)
        Dim M As Integer = 1
        Do Until EOF(FileNum)
            Geo_Constant_LineByLine(M) = LineInput(FileNum)
            ' There is no Exit Do, so each match overwrites the same column of GeoPosition and the
            ' last match in the file wins.
            If Mid(Geo_Constant_LineByLine(M), 1, Len(FindPar)) = FindPar Then
                Dim M1 As Integer
                Dim GeoinLine As String
                For M1 = 1 To 6
                    Input(FileNum, GeoinLine)
                    GeoPosition(M1, position) = GeoinLine
                Next
            End If
            M = M + 1
        Loop
        FileClose(FileNum)
    End Sub

    ''' <summary>
    ''' Loads the arrays file into GeoIN, reading 33 fields per row with Input. Input reads field by
    ''' field across line ends, so a row with more or fewer than 33 fields shifts every later value
    ''' into the wrong column rather than raising an error.
    ''' </summary>
    Sub open_geocarb_par()

        GEOCARB_IN_File = gm_pat & "\" & "GEOCARB_input_arrays.csv"
        Dim FileNum As Integer

        Try
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_IN_File, OpenMode.Input)
            GeoIn_header = LineInput(FileNum)
            Length_Header = Len(GeoIn_header)

            Dim M As Integer = 1
            Dim M1 As Integer
            Dim GeoinLine As String
            Do Until EOF(FileNum)

                For M1 = 1 To 33
                    Input(FileNum, GeoinLine)
                    ' Val turns text that does not start with a number into 0, so a blank field
                    ' loads as 0.
                    GeoIN(M1, M) = Val(GeoinLine)
                Next
                M = M + 1
            Loop
            GeoIN_Lines = M - 1
            FileClose(FileNum)

        Catch
            FileClose(FileNum)
            ' With GeoIN_Lines at 0, a later Save_Geocarb_Par writes only the header.
            GeoIN_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR READING: " & GEOCARB_IN_File & "  (Open in Excel?)"
        End Try

    End Sub

    ''' <summary>
    ''' Writes GeoIN back over the arrays file: the stored header, then GeoIN_Lines rows of 33
    ''' comma-separated values. It relies on open_geocarb_par having set GeoIn_header and
    ''' GeoIN_Lines; after a failed load the file is rewritten with the header alone.
    ''' </summary>
    Sub Save_Geocarb_Par()

        GEOCARB_IN_File = gm_pat & "\" & "GEOCARB_input_arrays.csv"
        Dim FileNum As Integer

        Try

            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_IN_File, OpenMode.Output)
            PrintLine(FileNum, GeoIn_header)

            Dim M As Integer
            Dim M1 As Integer
            Dim GeoInLine As String
            For M = 1 To GeoIN_Lines
                GeoInLine = ""
                ' Columns 1 to 32 are each followed by a comma and column 33 ends the row, giving
                ' the 33 fields open_geocarb_par expects.
                For M1 = 1 To 32
                    GeoInLine = GeoInLine & GeoIN(M1, M).ToString & ","
                Next
                GeoInLine = GeoInLine & GeoIN(33, M).ToString
                PrintLine(FileNum, GeoInLine)
            Next
            FileClose(FileNum)

        Catch
            FileClose(FileNum)
            GeoCarbModels.TextBox1.Text = "ERROR SAVING: " & GEOCARB_IN_File & "  (Open in Excel?)"
        End Try

    End Sub

    Sub open_seleceted_constants_to_edit()

        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"
        Dim FileNum As Integer
        Dim M As Integer



        Try
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            For M = 1 To 12
                GeoCON_by_Lines(M) = LineInput(FileNum)
            Next

            Dim M1 As Integer
            Dim GeoinLine As String
            ' Input reads fields across line ends, so each of these 11 lines must hold exactly 11
            ' fields for the whole lines read afterwards to stay aligned.
            For M = 1 To 11
                For M1 = 1 To 11
                    Input(FileNum, GeoinLine)
                    GeoCON(M1, M) = GeoinLine
                Next
            Next
            For M = 24 To 68
                GeoCON_by_Lines(M) = LineInput(FileNum)
            Next
            FileClose(FileNum)
            GeoIN_Constant_Lines = 68
        Catch
            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR READING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try

    End Sub

    Sub Save_EDited_Summaries()
        Dim FileNum As Integer
        Dim M As Integer

        M = 13
        For I = 1 To 11
            GeoCON_by_Lines(M) = GeoCON(1, I) & "," & _
             GeoCON(2, I) & "," & _
             GeoCON(3, I) & "," & _
             GeoCON(4, I) & "," & _
             GeoCON(5, I) & "," & _
             GeoCON(6, I) & "," & _
             GeoCON(7, I) & "," & _
             GeoCON(8, I) & "," & _
             GeoCON(9, I) & "," & _
             GeoCON(10, I) & "," & _
             GeoCON(11, I)
            M = M + 1
        Next

        Try

            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Output)
            PrintLine(FileNum, Geo_Constant_Header)
            For M = 1 To GeoIN_Constant_Lines
                PrintLine(FileNum, GeoCON_by_Lines(M))
            Next
            FileClose(FileNum)

        Catch

            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR SAVING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try
    End Sub

    ''' <summary>
    ''' Writes GEOCARB_input_summaries_Tuned_Errors.csv, a copy of the summaries file in which the
    ''' sixth field of each data line is replaced by exp_Tuned(M); the text after the sixth comma is
    ''' kept.
    ''' </summary>
    Sub open_array_to_Makenew_Error()

        Dim FileNum As Integer
        Dim FileL As String
        Dim FileP As Integer
        Dim M As Integer
        Dim GeoInLine(7) As String
        Dim GeoInLine_New(80) As String
        Dim exp_Tuned(70) As String

        ' Only indexes 13 to 68 are set. Any other line gets Nothing, which concatenates as an
        ' empty sixth field. Each Double is converted to String on assignment.
        exp_Tuned(13) = 0.01125
        exp_Tuned(14) = 0.010875
        exp_Tuned(15) = 0.625
        exp_Tuned(16) = 0.0009375
        exp_Tuned(17) = 0.08375
        exp_Tuned(18) = 0.03125
        exp_Tuned(19) = 0.10390625
        exp_Tuned(20) = 0.05
        exp_Tuned(21) = 0.03125
        exp_Tuned(22) = 1.25743343
        exp_Tuned(23) = 0.25
        exp_Tuned(24) = 0.5
        exp_Tuned(25) = 0.125
        exp_Tuned(26) = 0.925
        exp_Tuned(27) = 0.08125
        exp_Tuned(28) = 0.03125
        exp_Tuned(29) = 0.0625
        exp_Tuned(30) = 0.0625
        exp_Tuned(31) = 0.25
        exp_Tuned(32) = 0.15625
        exp_Tuned(33) = 0.3751875
        exp_Tuned(34) = 0.03125
        exp_Tuned(35) = 0.0625
        exp_Tuned(36) = 0.2084375
        exp_Tuned(37) = 0.0196875
        exp_Tuned(38) = 0.4725
        exp_Tuned(39) = 1.175
        exp_Tuned(40) = 3.125
        exp_Tuned(41) = 15.625
        exp_Tuned(42) = 118.75
        exp_Tuned(43) = 325
        exp_Tuned(44) = 14.0625
        exp_Tuned(45) = 2.5
        exp_Tuned(46) = 1.175
        exp_Tuned(47) = 0.525
        exp_Tuned(48) = 1.175
        exp_Tuned(49) = 1.175
        exp_Tuned(50) = 0.525
        exp_Tuned(51) = 0.525
        exp_Tuned(52) = 0.000525
        exp_Tuned(53) = 0.000525
        exp_Tuned(54) = 0.00034125
        exp_Tuned(55) = 0.000525
        exp_Tuned(56) = 0.5
        exp_Tuned(57) = 0.25
        exp_Tuned(58) = 18.75
        exp_Tuned(59) = 18.75
        exp_Tuned(60) = 35
        exp_Tuned(61) = 75
        exp_Tuned(62) = 0.76375
        exp_Tuned(63) = 117.225
        exp_Tuned(64) = 0.063
        exp_Tuned(65) = 0.00125
        exp_Tuned(66) = 0.00125
        exp_Tuned(67) = 0.00225
        exp_Tuned(68) = 0.00225

        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"

        Try
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            M = 1
            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                FileL = Geo_Constant_LineByLine(M)
                ' Same six-comma split as in open_save_constants_with_errors; a line with fewer
                ' than six commas throws into the Catch.
                For I = 1 To 6
                    FileP = InStr(FileL, ",")
                    GeoInLine(I) = Trim(Left(FileL, FileP - 1))
                    FileL = Trim(FileL)
                    FileL = Trim(Right(FileL, Len(FileL) - FileP))
                Next
                Debug.Print(GeoInLine(6) & "     " & FileL)
                ' The file's own sixth field is dropped and exp_Tuned(M) takes its place;
                ' exp_Tuned has no slot past index 70, so a longer file throws here.
                GeoInLine_New(M) = GeoInLine(1) & "," & GeoInLine(2) & "," & GeoInLine(3) & "," & GeoInLine(4) & "," & GeoInLine(5) & "," & exp_Tuned(M) & "," & FileL
                Debug.Print(GeoInLine_New(M))
                M = M + 1
            Loop
            GeoIN_Constant_Lines = M - 1
            FileClose(FileNum)

            FileNum = FreeFile()
            Dim FileName As String = gm_pat & "\" & "GEOCARB_input_summaries_Tuned_Errors.csv"
            FileOpen(FileNum, FileName, OpenMode.Output)
            PrintLine(FileNum, Geo_Constant_Header)
            For M = 1 To GeoIN_Constant_Lines
                PrintLine(FileNum, GeoInLine_New(M))
            Next
            FileClose(FileNum)

        Catch
            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR SAVING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the summaries file so that it carries the current ClimateSensitivity and GLAC,
    ''' using three passes over the file. Pass one builds New_CS_Line from the fields after the line
    ''' starting exp_fnBb. Pass two builds New_GLAC_Line from the fields after the line starting
    ''' deltaT2X. Pass three reloads every line, swaps in the two new lines and hands them to
    ''' Save_Summaries.
    ''' </summary>
    Sub open_geocarb_constants()
        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"
        Dim FileNum As Integer

        Try
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            Dim M As Integer = 1
            Dim M1 As Integer
            Dim GeoinLine As String
            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                ' Input continues after the matched line, so the five fields come from the data
                ' that follows it. The fifth is then replaced by ClimateSensitivity, and fixed
                ' text is appended as the remaining fields.
                If Mid(Geo_Constant_LineByLine(M), 1, 8) = "exp_fnBb" Then
                    For M1 = 1 To 5
                        Input(FileNum, GeoinLine)
                        GeoIN_Constants(M1) = GeoinLine
                    Next
                    GeoIN_Constants(5) = ClimateSensitivity.ToString
                    New_CS_Line = GeoIN_Constants(1) & "," & GeoIN_Constants(2) & "," & GeoIN_Constants(3) & "," & GeoIN_Constants(4) & "," & GeoIN_Constants(5) & "," & "2.5,1.5,inf,K per CO2 doubling,Park & Royer (2011) Rohling et al (2012),Climate sensitivity [compare this to G (GCM) factor where deltaT2X = G * ln(2)]"
                    ' Stopping at the first match leaves Geo_Constant_LineByLine only partly
                    ' filled; pass three reloads it in full.
                    Exit Do
                End If

                M = M + 1
            Loop
10:         FileClose(FileNum)

            ' Reopening the file restarts the read at the header, since the previous pass stopped
            ' mid-file.
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            M = 1

            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                If Mid(Geo_Constant_LineByLine(M), 1, 8) = "deltaT2X" Then
                    For M1 = 1 To 5
                        Input(FileNum, GeoinLine)
                        GeoIN_Constants(M1) = GeoinLine
                    Next
                    GeoIN_Constants(5) = GLAC.ToString
                    New_GLAC_Line = GeoIN_Constants(1) & "," & GeoIN_Constants(2) & "," & GeoIN_Constants(3) & "," & GeoIN_Constants(4) & "," & GeoIN_Constants(5) & "," & "1,1,inf,dimensionless,Park & Royer (2011) Rohling et al (2012),Factor by which deltaT2X changes during times with large continental icesheets"
                    Exit Do
                End If
                M = M + 1
            Loop
20:         FileClose(FileNum)

            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            M = 1
            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)

                ' The line starting deltaT2X gets New_CS_Line and the line starting GLAC gets
                ' New_GLAC_Line. If a keyword was not found in its pass, the line is still
                ' replaced with whatever that field held before.
                If Mid(Geo_Constant_LineByLine(M), 1, 8) = "deltaT2X" Then
                    Geo_Constant_LineByLine(M) = New_CS_Line
                End If
                If Mid(Geo_Constant_LineByLine(M), 1, 4) = "GLAC" Then
                    Geo_Constant_LineByLine(M) = New_GLAC_Line
                End If

                M = M + 1
            Loop
            ' Sets the count that Save_Summaries writes, so every line read in this pass goes back
            ' to the file.
            GeoIN_Constant_Lines = M - 1
            FileClose(FileNum)
            Save_Summaries()

        Catch
            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR READING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites GEOCARB_Constant_File with Geo_Constant_Header and Geo_Constant_LineByLine(1 to
    ''' GeoIN_Constant_Lines); all three must already be set by a reader such as
    ''' open_geocarb_constants.
    ''' </summary>
    Sub Save_Summaries()

        Dim FileNum As Integer
        Dim M As Integer

        Try


            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Output)
            PrintLine(FileNum, Geo_Constant_Header)
            For M = 1 To GeoIN_Constant_Lines
                PrintLine(FileNum, Geo_Constant_LineByLine(M))
            Next
            FileClose(FileNum)

        Catch

            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR SAVING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try
    End Sub


    ''' <summary>
    ''' Reads climate sensitivity and GLAC from the summaries file and shows them, with their
    ''' product, in GeoCarbModels text boxes. It scans in two passes like open_geocarb_constants,
    ''' taking the fifth field after the line starting exp_fnBb and then after the line starting
    ''' deltaT2X. It does not change the file.
    ''' </summary>
    Sub check_climate_sensitivity()

        GEOCARB_Constant_File = gm_pat & "\" & "GEOCARB_input_summaries.csv"
        Dim FileNum As Integer

        Try
            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            Dim M As Integer = 1
            Dim M1 As Integer
            Dim GeoinLine As String
            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                If Mid(Geo_Constant_LineByLine(M), 1, 8) = "exp_fnBb" Then
                    For M1 = 1 To 5
                        Input(FileNum, GeoinLine)
                        GeoIN_Constants(M1) = GeoinLine
                    Next
                    ' Val reads the leading number of the field, so a non-numeric field gives 0.
                    ClimateSensitivity = Val(GeoIN_Constants(5))
                    GeoCarbModels.TextBox4.Text = ClimateSensitivity
                    Exit Do
                End If

                M = M + 1
            Loop
10:         FileClose(FileNum)

            FileNum = FreeFile()
            FileOpen(FileNum, GEOCARB_Constant_File, OpenMode.Input)
            Geo_Constant_Header = LineInput(FileNum)
            M = 1

            Do Until EOF(FileNum)
                Geo_Constant_LineByLine(M) = LineInput(FileNum)
                If Mid(Geo_Constant_LineByLine(M), 1, 8) = "deltaT2X" Then
                    For M1 = 1 To 5
                        Input(FileNum, GeoinLine)
                        GeoIN_Constants(M1) = GeoinLine
                    Next
                    GLAC = Val(GeoIN_Constants(5))
                    GeoCarbModels.TextBox5.Text = GLAC
                    ' With ClimateSensitivity 3 and GLAC 2, TextBox6 shows 6. If the first pass
                    ' found no match, ClimateSensitivity keeps its earlier value in this product.
                    GeoCarbModels.TextBox6.Text = Trim((GLAC * ClimateSensitivity).ToString)
                    Exit Do
                End If
                M = M + 1
            Loop
20:         FileClose(FileNum)

        Catch
            FileClose(FileNum)
            GeoIN_Constant_Lines = 0
            GeoCarbModels.TextBox1.Text = "ERROR READING: " & GEOCARB_Constant_File & "  (Open in Excel?)"
        End Try

    End Sub
#End Region

End Module
