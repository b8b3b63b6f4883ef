Partial Class frmHoSoTD
    Inherits System.Windows.Forms.Form

End Class
