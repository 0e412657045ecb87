' Chart option controls on the form drive redraws: each listed checkbox or numeric change calls
' Refresh_chart, the oxygen/temperature radio pair first reruns chart_2_setup, and a menu item
' opens a PDF under OPENSAVE.gm_pat.
Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Only BinData runs here; unlike the other handlers, Refresh_chart is not called.
        BinData()


    End Sub

    ''' <summary>
    ''' The sender is never inspected, so every control in the Handles list causes the same full
    ''' chart redraw.
    ''' </summary>
    Private Sub BinError_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinError.CheckedChanged, CheckCOPSE.CheckedChanged, CheckCOPSEH.CheckedChanged, CheckGEOCLIM.CheckedChanged, CheckSION.CheckedChanged, CheckM21.CheckedChanged, CheckRoyer.CheckedChanged, CheckLOESS.CheckedChanged, CheckRunningMean.CheckedChanged, CheckPaleosols.CheckedChanged, CheckStomata.CheckedChanged, CheckLiverworts.CheckedChanged, CheckAlkenones.CheckedChanged, CheckBoron.CheckedChanged, CheckPlankton.CheckedChanged, CheckMODEL.CheckedChanged, CheckBox3.CheckedChanged, NumericUpDown1.ValueChanged
        Refresh_chart()
    End Sub

    ''' <summary>
    ''' WinForms raises CheckedChanged on both the cleared and the newly set radio button, so one
    ''' switch runs setup and redraw twice.
    ''' </summary>
    Private Sub RadioOxygen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioOxygen.CheckedChanged, RadioTemp.CheckedChanged
        ' The lower chart's axis label and range follow the picked quantity before the redraw.
        chart_2_setup()
        Refresh_chart()
    End Sub

    Private Sub AccompanyingPapertoComeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccompanyingPapertoComeToolStripMenuItem.Click
        ' The path is joined by plain concatenation, so a trailing backslash in gm_pat yields a
        ' doubled separator; Process.Start throws if the file is missing.
        System.Diagnostics.Process.Start(OPENSAVE.gm_pat + "\Help\GEOCAR_PAPER.PDF")
    End Sub

End Class
