Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws both charts from the clicked capture (PicPreN_a shows slot (N - 1) * 2), passing its
    ''' Tag to each drawing routine; a picture with no image leaves the charts unchanged.
    ''' </summary>
    Private Sub PicPre_a_Click(sender As Object, e As EventArgs) Handles PicPre1_a.Click, PicPre2_a.Click, PicPre3_a.Click, PicPre4_a.Click, PicPre5_a.Click, PicPre6_a.Click
        Dim captura As PictureBox = sender
        Dim idOrden As Integer = (Val(Mid(captura.Name, Len("PicPre") + 1)) - 1) * 2

        If captura.Image IsNot Nothing Then
            Pic_Nervioso.BackColor = Color.Black
            Pic_Organos.Image = dibujarParaAfecciones(idOrden, captura.Tag, 0, False)
            Pic_Nervioso.Image = dibujarParaNervio(idOrden, captura.Tag, 0, False)
        End If
    End Sub

    ''' <summary>
    ''' Same as the pre-capture handler for the post slot (N - 1) * 2 + 1, and the nerve chart's
    ''' background is left as is.
    ''' </summary>
    Private Sub PicPost_a_Click(sender As Object, e As EventArgs) Handles PicPost1_a.Click, PicPost2_a.Click, PicPost3_a.Click, PicPost4_a.Click, PicPost5_a.Click, PicPost6_a.Click
        Dim captura As PictureBox = sender
        Dim idOrden As Integer = (Val(Mid(captura.Name, Len("PicPost") + 1)) - 1) * 2 + 1

        If captura.Image IsNot Nothing Then
            Pic_Organos.Image = dibujarParaAfecciones(idOrden, captura.Tag, 0, False)
            Pic_Nervioso.Image = dibujarParaNervio(idOrden, captura.Tag, 0, False)
        End If

    End Sub

End Class
