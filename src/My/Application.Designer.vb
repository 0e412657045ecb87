Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GEOCARB_NET2023.GeoCarbModels
        End Sub
    End Class
End Namespace
