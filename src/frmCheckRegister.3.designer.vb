Partial Class frmCheckRegister
    Inherits System.Windows.Forms.Form

End Class
