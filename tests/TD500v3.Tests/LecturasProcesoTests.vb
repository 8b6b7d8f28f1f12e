Public Class LecturasProcesoTests
    Private Sub Cargar(ByVal pares As Integer)
        arrayTemperaturas = New Double(1, 1999) {}
        For i = 0 To pares - 1
            arrayTemperaturas(0, 2 * i) = 30 + i
            arrayTemperaturas(1, 2 * i) = 31 + i
        Next
        ' A pair with one side at zero is an unused slot.
        arrayTemperaturas(0, 1999) = 40
    End Sub

    <Fact>
    Public Sub ProcesarLecturas_pide_su_minimo_por_tipo_y_guarda_los_pares_en_orden()
        Cargar(99)
        Assert.False(procesarLecturas("total"))
        Cargar(100)
        Assert.True(procesarLecturas("total"))
        Assert.Equal(100, iNd)
        Assert.Equal(30.0, arrayTemperaturasObtenidas(0, 0))
        Assert.Equal(130.0, arrayTemperaturasObtenidas(1, 99))
        Cargar(69)
        Assert.False(procesarLecturas("cervical"))
        Cargar(79)
        Assert.False(procesarLecturas("lumbar"))
        Assert.True(procesarLecturas("cervical"))
        Cargar(0)
        Assert.True(procesarLecturas("fosas"))
    End Sub
End Class
