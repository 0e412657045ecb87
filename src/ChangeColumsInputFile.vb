''' <summary>
''' Dialog that resets the ticked columns of OPENSAVE.GeoIN in memory to their present-day value for
''' every age.
''' </summary>
Public Class ChangeColumsInputFile

    Private Sub ChangeColumsInputFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBox6.CheckedChanged

    End Sub

    ''' <summary>
    ''' Exit closes without touching GeoIN or OPENSAVE.changeInputs.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The flag is set before any box is examined, so it reads "yes" even when nothing was
        ' ticked.
        OPENSAVE.changeInputs = "yes"
        Dim j As Integer
        Dim i As Integer
        If CheckBox1.Checked = True Then
            ' Rows run from 1 to GeoIN_Lines, one per age, while the first index picks the column,
            ' so each block overwrites one whole column.
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    OPENSAVE.GeoIN(2, j) = 91.25 'Sr 
                Next i
            Next j
        End If

        ' Columns that are ratios relative to the present-day take 1.0 as today's value, so a
        ' ticked factor stays at today's level for every age.
        If CheckBox4.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Effect of relief on chemical weathering at time (t) relative to the present-day (non-dimensional, >=1 in past greenhouse)
                    OPENSAVE.GeoIN(8, j) = 1.0 'fR 
                Next i
            Next j
        End If
        If CheckBox5.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Land area covered by carbonates at time (t) relative to the present-day (dimensionless)
                    OPENSAVE.GeoIN(10, j) = 1.0 'fL 
                Next i
            Next j
        End If

        ' CheckBox6 is hidden in the designer, so the user cannot tick it from this dialog.
        If CheckBox6.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Land area at time (t) relative to the present-day in the absence of changes in solar luminosity and CO2
                    OPENSAVE.GeoIN(14, j) = 1.0 'fA_G 
                Next i
            Next j
        End If

        If CheckBox7.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Fraction of land area undergoing chemical weathering (dimensionless)
                    OPENSAVE.GeoIN(18, j) = 1.0 'fAw_fA_G 
                Next i
            Next j
        End If

        If CheckBox8.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Global river runoff at time (t) relative to the present-day in the absence of changes in solar luminosity and CO2
                    OPENSAVE.GeoIN(22, j) = 1.0 'fd_G 
                Next i
            Next j
        End If
        If CheckBox9.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Coefficient of continental runoff versus temperature change, %/K
                    OPENSAVE.GeoIN(24, j) = 0.029957853 'RT 
                Next i
            Next j
        End If

        ' GEOG_G is a change relative to the present-day, so today's value is 0 rather than 1.0.
        If CheckBox10.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    '#Change in land mean surface temperature that is undergoing chemical weathering at time (t) relative to the present-day in the absence of changes in solar luminosity and CO2
                    OPENSAVE.GeoIN(28, j) = 0 'GEOG_G
                Next i
            Next j
        End If
        If CheckBox11.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    OPENSAVE.GeoIN(30, j) = 1.0 'fSR (seafloor creation rate, use subduction flux/zircon frequency)
                Next i
            Next j
        End If

        'Item to alter fC. The effect on carbonate content of subducting oceanic crust on volcanic CO2 degassing
        If CheckBox12.Checked = True Then
            For j = 1 To OPENSAVE.GeoIN_Lines
                For i = 1 To 33
                    'Items in array have indexor starting at 0 and Code refers to Line Number 
                    OPENSAVE.GeoIN(32, j) = 1.0 'fC 
                Next i
            Next j
        End If

        ' The form closes only after every block has run, so all ticked boxes are applied in one
        ' pass.
        Me.Close()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
