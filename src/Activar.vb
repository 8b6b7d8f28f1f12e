Public Class Activar
    Private Sub Activar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The request code is made once from this machine's processor and kept in the registry; the
        ' user passes it on to get an activation code.
        CrearKey()
        RequestCode = code_registo(datosmother())
        TxtSolicitud.Text = RequestCode
    End Sub

    Private Sub Aceptar_Click(sender As Object, e As EventArgs) Handles Aceptar.Click
        Dim msj As New Frm_msj_error2
        If CheckService() Then
            ' The server answers an activation code with the request code it was issued for, and with
            ' nothing for a code it never issued: only this machine's request code activates it.
            Dim respuesta As String = OBTENGOCODE(TxtActivacion.Text)
            If respuesta <> "" And respuesta = OBTENGOREQUEST() Then
                Frm_msj_enviado.ShowDialog()
                InstallCode = code_instalation(TxtActivacion.Text)
                Frm_msj_actualizando.ShowDialog()
                Me.Close()
                Exit Sub
            End If
            msj.Label1.Text = "El código de activación no es válido"
        Else
            msj.Label1.Text = "Conecte su equipo a internet para activar su licencia"
        End If
        msj.ShowDialog()
    End Sub

    Private Sub Cancelar_Click(sender As Object, e As EventArgs) Handles Cancelar.Click
        Me.Close()
    End Sub
End Class
