Partial Class FrmGroup
    Inherits System.Windows.Forms.Form

End Class
