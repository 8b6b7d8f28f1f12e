Partial Class frmPacientes
    Inherits System.Windows.Forms.Form

End Class
