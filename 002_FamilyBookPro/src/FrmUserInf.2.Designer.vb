Partial Class FrmUserInf
    Inherits System.Windows.Forms.Form

End Class
