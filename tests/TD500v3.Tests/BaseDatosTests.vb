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
    Public Sub Las_funciones_de_datos_leen_lo_guardado()
        AbrirBaseNueva()
        Using conexion As New SQLiteConnection(stringConexionSQL)
            conexion.Open()
            Dim comando As New SQLiteCommand("INSERT INTO Pacientes (Nombre, Sexo, Dni) VALUES (@n, 'F', '1'); INSERT INTO Configuraciones (Estabilizacion) VALUES (1.25)", conexion)
            comando.Parameters.AddWithValue("@n", "Ana")
            comando.ExecuteNonQuery()
        End Using
        Dim id = ultimoID("Pacientes")
        Assert.Equal(1, id)
        Assert.True(existePaciente("Ana", 0))
        Assert.False(existePaciente("Ana", id))
        Assert.False(existePaciente("ana", 0))
        Assert.Equal(1.25, obtenerDelta())
    End Sub

    <Fact>
    Public Sub Sin_base_abierta_las_funciones_de_datos_devuelven_su_valor_de_error()
        Dim guardada = stringConexionSQL
        stringConexionSQL = "data source=/nonexistent/dir/x.sqlite"
        Try
            Assert.Equal(0, ultimoID("Pacientes"))
            Assert.NotEqual("", msgError)
            Assert.True(existePaciente("Ana", 0))
            Assert.Equal(0.0, obtenerDelta())
        Finally
            stringConexionSQL = guardada
        End Try
    End Sub
End Class
