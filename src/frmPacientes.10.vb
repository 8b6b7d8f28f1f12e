Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws both charts from the clicked capture, passing its Tag to each drawing routine; a
    ''' picture with no image leaves the charts unchanged.
    ''' </summary>
    Private Sub PicPre6_a_Click(sender As Object, e As EventArgs) Handles PicPre6_a.Click

        If PicPre6_a.Image IsNot Nothing Then
            Pic_Nervioso.BackColor = Color.Black
            Pic_Organos.Image = dibujarParaAfecciones(10, PicPre6_a.Tag, 0, False)
            Pic_Nervioso.Image = dibujarParaNervio(10, PicPre6_a.Tag, 0, False)
        End If
    End Sub

    ''' <summary>
    ''' Same as the pre-capture handler but with 11 instead of 10, and the nerve chart's background
    ''' is left as is.
    ''' </summary>
    Private Sub PicPost6_a_Click(sender As Object, e As EventArgs) Handles PicPost6_a.Click

        If PicPost6_a.Image IsNot Nothing Then
            Pic_Organos.Image = dibujarParaAfecciones(11, PicPost6_a.Tag, 0, False)
            Pic_Nervioso.Image = dibujarParaNervio(11, PicPost6_a.Tag, 0, False)
        End If

    End Sub

End Class
