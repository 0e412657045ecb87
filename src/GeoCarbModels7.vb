Partial Public Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        BinData()


    End Sub

    Private Sub BinError_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinError.CheckedChanged
        ' Redraws on both check and uncheck.
        Refresh_chart()
    End Sub

    Private Sub AccompanyingPapertoComeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccompanyingPapertoComeToolStripMenuItem.Click
        ' Opens the PDF in the default viewer; a missing file makes Process.Start throw, and
        ' nothing here catches it.
        System.Diagnostics.Process.Start(OPENSAVE.gm_pat + "\Help\GEOCAR_PAPER.PDF")
    End Sub

End Class
