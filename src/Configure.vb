Imports System.IO

''' <summary>
''' Shows the R launcher that Run_model starts (SystemFile) and saves an edit back, so the model run
''' can be pointed at the user's R.
''' </summary>
Public Class Configure

    Private Sub Configure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = SystemFile
        If File.Exists(SystemFile) Then TextBox1.Lines = File.ReadAllLines(SystemFile)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        File.WriteAllLines(SystemFile, TextBox1.Lines)
        SystemFileText = If(TextBox1.Lines.Length > 0, TextBox1.Lines(0), "")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
