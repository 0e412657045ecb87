''' <summary>
''' Lets the user edit the percentage error and a set of on/off flags that live in OPENSAVE, writing
''' each change back as soon as it happens. On load the stored percentage is shown in TextBox1, and
''' the TextChanged handler then ticks the check boxes whose flags are already True. Each check box
''' handler then keeps one flag matching its box, so closing the form needs no save step.
''' </summary>
Public Class SimpleErrors

  
  Private Sub SimpleErrors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Str puts a leading space before a non-negative number, and Trim removes it. Setting Text
    ' here raises TextChanged, and that handler is what first ticks the boxes from the stored
    ' flags.
    TextBox1.Text = Trim(Str(OPENSAVE.PercentageError))
  End Sub
  Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    ' Val reads only the leading numeric characters, so "12.5%" stores 12.5, and empty or
    ' non-numeric text stores 0. The value is written on every edit, not only when leaving the
    ' box.
    OPENSAVE.PercentageError = Val(TextBox1.Text)
    ' These checks only ever tick boxes; a False flag leaves its box as it is. Ticking a box
    ' raises its CheckedChanged handler, which writes the same True back to the flag.
    If OPENSAVE.fSR = True Then
      CheckBox1.Checked = True
    End If
    If OPENSAVE.fAW_fA = True Then
      CheckBox2.Checked = True
    End If
    If OPENSAVE.fA = True Then
      CheckBox3.Checked = True
    End If
    If OPENSAVE.GEOG = True Then
      CheckBox4.Checked = True
    End If
    If OPENSAVE.fD = True Then
      CheckBox5.Checked = True
    End If
    ' The boxes are not paired in numeric order: CheckBox7 goes with fR here, and CheckBox6 goes
    ' with CLSENSE below.
    If OPENSAVE.fR = True Then
      CheckBox7.Checked = True
    End If
    If OPENSAVE.fC = True Then
      CheckBox8.Checked = True
    End If
    If OPENSAVE.CLSENSE = True Then
      CheckBox6.Checked = True
    End If
    If OPENSAVE.ACT = True Then
      CheckBox9.Checked = True
    End If
    If OPENSAVE.VNV = True Then
      CheckBox10.Checked = True
    End If
    If OPENSAVE.NV = True Then
      CheckBox11.Checked = True
    End If
    If OPENSAVE.LIFE = True Then
      CheckBox12.Checked = True
    End If
    If OPENSAVE.GYM = True Then
      CheckBox13.Checked = True
    End If
    If OPENSAVE.FERT = True Then
      CheckBox14.Checked = True
    End If

  End Sub
  Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
    ' No saving is needed on close, because every edit has already been copied into OPENSAVE.
    Me.Close()
  End Sub

  ''' <summary>
  ''' Each CheckedChanged handler copies its box into its own flag in both directions, so unticking
  ''' a box sets that flag back to False.
  ''' </summary>
  Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
    If CheckBox1.Checked = True Then
      OPENSAVE.fSR = True
    Else
      OPENSAVE.fSR = False
    End If
  End Sub

  Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
    If CheckBox2.Checked = True Then
      OPENSAVE.fAW_fA = True
    Else
      OPENSAVE.fAW_fA = False
    End If
  End Sub

  Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
    If CheckBox3.Checked = True Then
      OPENSAVE.fA = True
    Else
      OPENSAVE.fA = False
    End If
  End Sub

  Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
    If CheckBox4.Checked = True Then
      OPENSAVE.GEOG = True
    Else
      OPENSAVE.GEOG = False
    End If
  End Sub

  Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
    If CheckBox5.Checked = True Then
      OPENSAVE.fD = True
    Else
      OPENSAVE.fD = False
    End If
  End Sub

  Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

  End Sub

  Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
    If CheckBox6.Checked = True Then
      OPENSAVE.CLSENSE = True
    Else
      OPENSAVE.CLSENSE = False
    End If
  End Sub

  Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
    If CheckBox7.Checked = True Then
      OPENSAVE.fR = True
    Else
      OPENSAVE.fR = False
    End If
  End Sub

  Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
    If CheckBox8.Checked = True Then
      OPENSAVE.fC = True
    Else
      OPENSAVE.fC = False
    End If
  End Sub

  Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
    If CheckBox9.Checked = True Then
      OPENSAVE.ACT = True
    Else
      OPENSAVE.ACT = False
    End If
  End Sub

  Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
    If CheckBox10.Checked = True Then
      OPENSAVE.VNV = True
    Else
      OPENSAVE.VNV = False
    End If
  End Sub

  Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
    If CheckBox11.Checked = True Then
      OPENSAVE.NV = True
    Else
      OPENSAVE.NV = False
    End If
  End Sub

  Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
    If CheckBox12.Checked = True Then
      OPENSAVE.LIFE = True
    Else
      OPENSAVE.LIFE = False
    End If
  End Sub

  Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
    If CheckBox13.Checked = True Then
      OPENSAVE.GYM = True
    Else
      OPENSAVE.GYM = False
    End If
  End Sub

  ''' <summary>
  ''' This is the last pairing, CheckBox14 with FERT, and it follows the same two-way pattern.
  ''' </summary>
  Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
    If CheckBox14.Checked = True Then
      OPENSAVE.FERT = True
    Else
      OPENSAVE.FERT = False
    End If
  End Sub
End Class
