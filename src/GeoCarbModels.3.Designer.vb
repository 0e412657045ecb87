Partial Class GeoCarbModels
    Inherits System.Windows.Forms.Form

End Class
