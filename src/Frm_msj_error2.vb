''' <summary>
''' The error notice of the licence check: the same label and closing timer as Frm_msj_enviado, in red.
''' </summary>
Public Class Frm_msj_error2
    Inherits Frm_msj_enviado

    Public Sub New()
        BackColor = Color.Red
        ClientSize = New Size(620, 57)
        Label1.Location = New Point(15, 15)
        Text = "Frm_msj_error2"
    End Sub
End Class
