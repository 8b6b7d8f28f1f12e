Public Class LecturasTests
    ''' <summary>Records a scan as the dialog does while the trigger is held, with a gap of unused slots after each reading.</summary>
    Private Sub Grabar(ByVal lecturas As Integer, ByVal porNivel As Integer)
        Array.Clear(arrayTemperaturas, 0, arrayTemperaturas.Length)
        For i = 0 To lecturas - 1
            arrayTemperaturas(0, 2 * i) = 33 + (i \ porNivel) / 10
            arrayTemperaturas(1, 2 * i) = 33.2
        Next
    End Sub

    <Fact>
    Public Sub Un_escaneo_cervical_da_a_cada_nivel_su_promedio_izquierdo_derecho_y_la_diferencia()
        Grabar(90, 10)
        S1_I_Obtenido = 5
        Dim f As New frmLecturas With {.Tag = "cervical"}
        f.terminarEscaneo()
        Assert.True(f.cmdAceptar.Enabled)
        Assert.Equal(33.0, T1_I_Obtenido)
        Assert.Equal(33.2, T1_D_Obtenido)
        Assert.Equal(-0.2, difT1Obtenido)
        Assert.Equal(33.4, C4_I_Obtenido)
        Assert.Equal(0.6, difAtlasObtenido)
        Assert.Equal(0.0, S1_I_Obtenido)
        Assert.Equal(0.0, difT2Obtenido)
    End Sub

    <Fact>
    Public Sub Un_escaneo_con_menos_lecturas_que_el_minimo_se_rechaza()
        Grabar(79, 10)
        difS1Obtenido = 5
        Dim f As New frmLecturas With {.Tag = "lumbar"}
        f.terminarEscaneo()
        Assert.False(f.cmdAceptar.Enabled)
        Assert.Equal(Global.TD500v3.My.Resources.Recurso.Error_Intente_Nuevamente, f.lblMensaje.Text)
        Assert.Equal(5.0, difS1Obtenido)
    End Sub
End Class
