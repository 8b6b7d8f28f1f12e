Public Class Frm_msj_enviado
    Dim A As Integer = 0 'para medir los 3 segundos del message box
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Ticks one and two only count; the third tick, about three seconds, closes.
        If A < 2 Then
            A = A + 1
        Else
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub
End Class
