''' <summary>
''' Lets the user view and edit eight pairs of GEOCARB constants, where each pair sits in columns 5
''' and 6 of a GeoPosition row (13, 15, 16, 18, 19, 20, 22 and 23). On load, each row is fetched
''' with get_one_by_one_parameter and its two values are copied into a pair of text boxes. Saving
''' rereads the summaries CSV into a shared line buffer, rebuilds those eight lines from GeoPosition
''' columns 1 to 4 plus the box values, and calls Save_Summaries. It then pushes the climate values
''' to the GeoCarbModels window. Each box edit sets the shared changeInputs flag to "yes", and both
''' save and restore set it back to "no" before closing.
''' </summary>
Public Class GeoCarb_Constants
    Dim DV As DataView
    Private Sub GeoCarb_Constants_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        changeInputs = "no"
        ' Each call names a parameter and its GeoPosition row, and that row must be loaded before
        ' the next two lines read its columns 5 and 6; the same pattern repeats for every pair
        ' below.
        get_one_by_one_parameter("fC", 13)
        TextBox1.Text = CStr(GeoPosition(5, 13))
        TextBox2.Text = CStr(GeoPosition(6, 13))

        get_one_by_one_parameter("ACTcarb", 15)
        TextBox4.Text = CStr(GeoPosition(5, 15))
        TextBox3.Text = CStr(GeoPosition(6, 15))

        get_one_by_one_parameter("VNV", 16)
        TextBox8.Text = CStr(GeoPosition(5, 16))
        TextBox7.Text = CStr(GeoPosition(6, 16))

        get_one_by_one_parameter("exp_NV", 18)
        TextBox6.Text = CStr(GeoPosition(5, 18))
        TextBox5.Text = CStr(GeoPosition(6, 18))

        get_one_by_one_parameter("LIFE", 19)
        TextBox10.Text = CStr(GeoPosition(5, 19))
        TextBox9.Text = CStr(GeoPosition(6, 19))

        get_one_by_one_parameter("GYM", 20)
        TextBox12.Text = CStr(GeoPosition(5, 20))
        TextBox11.Text = CStr(GeoPosition(6, 20))

        get_one_by_one_parameter("exp_fnBb", 22)
        TextBox14.Text = CStr(GeoPosition(5, 22))
        TextBox13.Text = CStr(GeoPosition(6, 22))

        get_one_by_one_parameter("deltaT2X", 23)
        TextBox16.Text = CStr(GeoPosition(5, 23))
        TextBox15.Text = CStr(GeoPosition(6, 23))

    End Sub
    ''' <summary>
    ''' Refreshes the shared line buffer from disk, then overwrites only the eight parameter lines,
    ''' leaving every other line as it was read, so Save_Summaries can write the whole file back.
    ''' </summary>
    Private Sub update_saving()
        Dim ll As Integer, linecounting As Integer
        GEOCARB_Constant_File = gm_pat + "\GEOCARB_input_summaries.csv"
        Dim fnum As Integer = FreeFile()
        ' The path is built from gm_pat, and FreeFile supplies an unused file number so this read
        ' does not collide with any other open legacy file handle.
        FileOpen(fnum, GEOCARB_Constant_File, OpenMode.Input)
        ' The header is kept apart, so data line n lands at index n, and index 13 is the
        ' thirteenth line after the header, matching GeoPosition row 13.
        Geo_Constant_Header = LineInput(fnum)
        linecounting = 1
        Do While EOF(fnum) = False
            Geo_Constant_LineByLine(linecounting) = LineInput(fnum)
            linecounting = linecounting + 1
        Loop
        FileClose(fnum)
        ' linecounting ends one past the last stored index, so subtracting one gives the count of
        ' data lines; a file holding only a header gives 0.
        GeoIN_Constant_Lines = linecounting - 1
        ll = 13
        ' The line is rebuilt as columns 1 to 4 from GeoPosition, the two edited values, then a
        ' trailing comma; the next line starts with another comma, which leaves an empty seventh
        ' field before units, source and description.
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox1.Text + "," + TextBox2.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",1/K,Berner (2004),Activation energy for dissolution of Ca- and Mg-silicates on land. 0.03 is equivalent to 20 kJ/mol, 0.08 to 55 kJ/mol, and 0.13 to 90 kJ/mol (ACT = DE/RTTo; see p. 28 in Berner 2004)."
        ll = 15
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox4.Text + "," + TextBox3.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Berner (2006b, 2008),Rate of chemical weathering in volcanic silicate rocks relative to non-volcanic silicate rocks"
        ll = 16
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox8.Text + "," + TextBox7.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Berner (2008),Coefficient relating physical erosion to the mean 87Sr/86Sr of non-volcanic silicate rocks"
        ll = 18
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox6.Text + "," + TextBox5.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Berner (2004),Rate of chemical weathering in a minimally-vegetated world relative to present-day (angiosperm-dominated world)"
        ll = 19
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox10.Text + "," + TextBox9.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Berner & Kothavala (2001); Andrews at al. (2008),"
        ' The source text above already ends in a comma and this text begins with one, so rows 19,
        ' 20, 22 and 23 carry an extra empty field before the description, unlike rows 13 to 18.
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",Rate of chemical weathering by gymnosperms relative to angiosperms"
        ll = 20
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox12.Text + "," + TextBox11.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Berner & Kothavala (2001),"
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",Exponent reflecting the fraction of vegetation whose growth is stimulated by elevated CO2; FERT is related to enhanced chemical weathering by the Michaelis-Menton expression [2RCO2/(1+RCO2)]^FERT"
        ll = 22
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox14.Text + "," + TextBox13.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",K per CO2 doubling,Park & Royer (2011); Rohling et al (2012),"
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",Climate sensitivity; [compare this to G (GCM) factor, where deltaT2X = G * ln(2)]"
        ll = 23
        Geo_Constant_LineByLine(ll) = CStr(GeoPosition(1, ll) + "," + GeoPosition(2, ll) + "," + GeoPosition(3, ll) + "," + GeoPosition(4, ll) + "," + TextBox16.Text + "," + TextBox15.Text + ",")
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",dimensionless,Park & Royer (2011); Rohling et al (2012),"
        Geo_Constant_LineByLine(ll) = Geo_Constant_LineByLine(ll) + ",Factor by which deltaT2X changes during times with large continental icesheets"

    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub
    Private Sub SaveInputFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveInputFileToolStripMenuItem.Click
        ' update_saving must run first so the shared line buffer holds the edited rows when
        ' Save_Summaries is called.
        update_saving()
        Save_Summaries()
        GeoCarbModels.TextBox4.Text = TextBox14.Text
        GeoCarbModels.TextBox5.Text = TextBox16.Text
        ' The main window's box has already fallen back to 3 on an empty, zero or non-numeric entry.
        ClimateSensitivity = Val(GeoCarbModels.TextBox4.Text)
        changeInputs = "no"
        ' The main window's third box gets the ice-sheet factor times climate sensitivity; with
        ' the defaults 2 and 3 it shows 6. Val turns a non-numeric factor into 0.
        GeoCarbModels.TextBox6.Text = Trim((Val(TextBox16.Text) * ClimateSensitivity).ToString)
        Close()
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every box handler below does the same thing, so any edit, whether typed, set by a button
        ' or made during load, marks the inputs as changed.
        changeInputs = "yes"
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        changeInputs = "yes"
    End Sub
    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        changeInputs = "yes"
    End Sub
    ''' <summary>
    ''' Only the last two pairs are reset in the boxes; the other parameters are restored only
    ''' through the file copy below.
    ''' </summary>
    Private Sub RestoreToDefaultValuesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreToDefaultValuesToolStripMenuItem.Click
        ' These assignments sit outside the Try, so if the copy fails the boxes hold the defaults
        ' but the main window is not updated.
        TextBox14.Text = "3" : TextBox13.Text = "2.5"
        TextBox16.Text = "2" : TextBox15.Text = "1"
        Try
            Dim SourceFile As String = gm_pat + "\Library\M12\GEOCARB_input_summaries.csv"
            Dim DestFile As String = gm_pat + "\GEOCARB_input_summaries.csv"
            ' File.Copy without overwrite fails if the destination exists, so the working file is
            ' deleted first, and only when the library copy is there to replace it.
            If System.IO.File.Exists(DestFile) = True And System.IO.File.Exists(SourceFile) = True Then
                System.IO.File.Delete(DestFile)
            End If
            If System.IO.File.Exists(SourceFile) = True Then
                ' If the library copy is missing, nothing is deleted or copied and the working
                ' file stays as it was.
                System.IO.File.Copy(SourceFile, DestFile)
            End If

            GeoCarbModels.TextBox4.Text = TextBox14.Text
            GeoCarbModels.TextBox5.Text = TextBox16.Text
            ' CDbl, unlike Val, throws on non-numeric text, but here the box was just set to "3",
            ' so ClimateSensitivity is 3 and the next line gives 2 × 3 = 6.
            ClimateSensitivity = CDbl(TextBox14.Text)
            changeInputs = "no"
            GeoCarbModels.TextBox6.Text = Trim((Val(TextBox16.Text) * ClimateSensitivity).ToString)
            Close()
        Catch
            GeoCarbModels.TextBox1.Text = "Problems reading and restoring data from \Library\M12\GEOCARB_input_summaries.csv (Open in Excel?)"
            Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ' In most pairs the second value is half the first, as with 0.09 and 0.045 or 5 and 2.5,
        ' but 0.875 pairs with 0.415625 and 3 pairs with 2.5.
        TextBox1.Text = "0.09" : TextBox2.Text = "0.045"
        TextBox4.Text = "5" : TextBox3.Text = "2.5"
        TextBox8.Text = "0.0075" : TextBox7.Text = "0.00375"
        TextBox6.Text = "0.25" : TextBox5.Text = "0.125"
        TextBox10.Text = "0.875" : TextBox9.Text = "0.415625"
        TextBox12.Text = "0.4" : TextBox11.Text = "0.2"
        TextBox14.Text = "3" : TextBox13.Text = "2.5"
        TextBox16.Text = "2" : TextBox15.Text = "1"
    End Sub

    ''' <summary>
    ''' Raises the first value of each pair by ten percent and leaves the second values unchanged;
    ''' for example, 2 becomes about 2.2.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim prc_up As Double = 1.1
        ' Val reads an empty or non-numeric box as 0, so such a box becomes "0", and Trim removes
        ' the leading space that CStr does not add but older formatting might.
        TextBox1.Text = Trim(CStr(Val(TextBox1.Text) * prc_up)) : TextBox4.Text = Trim(CStr(Val(TextBox4.Text) * prc_up))
        TextBox8.Text = Trim(CStr(Val(TextBox8.Text) * prc_up)) : TextBox6.Text = Trim(CStr(Val(TextBox6.Text) * prc_up))
        TextBox10.Text = Trim(CStr(Val(TextBox10.Text) * prc_up))
        TextBox12.Text = Trim(CStr(Val(TextBox12.Text) * prc_up))
        TextBox14.Text = Trim(CStr(Val(TextBox14.Text) * prc_up)) : TextBox16.Text = Trim(CStr(Val(TextBox16.Text) * prc_up))
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class
