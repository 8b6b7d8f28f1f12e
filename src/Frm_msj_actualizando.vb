''' <summary>
''' Closes itself on the third Timer1 tick, counting the earlier ticks in A.
''' </summary>
Public Class Frm_msj_actualizando
    Dim A As Integer = 0

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        If A < 2 Then
            A = A + 1
        Else
            Timer1.Enabled = False
            Me.Close()

        End If
    End Sub
End Class
