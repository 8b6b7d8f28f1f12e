''' <summary>
''' Tests the database helpers on a fresh copy opened by main(), where they report an empty
''' database, and on a path that cannot open, where each returns its error value.
''' </summary>
Public Class BaseDatosTests
    <Fact>
    Public Sub Main_en_una_maquina_nueva_escribe_la_base_y_la_abre()
        AbrirBaseNueva()
        Assert.True(File.Exists(RutaBase))
        Assert.Equal(0, ultimoID("Pacientes"))
        Assert.Equal(0.0, obtenerDelta())
        Assert.False(existePaciente("Ana", 0))
    End Sub

    <Fact>
    Public Sub Sin_base_abierta_las_funciones_de_datos_devuelven_su_valor_de_error()
        Dim guardada = stringConexionSQL
        stringConexionSQL = "data source=/nonexistent/dir/x.sqlite"
        Try
            Assert.Equal(0, ultimoID("Pacientes"))
            Assert.NotEqual("", msgError)
            ' On error existePaciente answers True, the opposite of an empty database.
            Assert.True(existePaciente("Ana", 0))
            Assert.Equal(0.0, obtenerDelta())
        Finally
            stringConexionSQL = guardada
        End Try
    End Sub
End Class
