''' <summary>The main window's menus that open the program's other parts.</summary>
Public Class MenusTests
    <Fact>
    Public Sub Profesional_guarda_los_datos_del_profesional()
        Using f = VentanaNueva()
            EnDialogo(Of frmProfesional)(AddressOf f.mnuProfesional.PerformClick,
                                         Sub(d)
                                             d.txtNombre.Text = "Dra. Paz"
                                             Responder(AddressOf d.cmdNuevo.PerformClick, DialogResult.OK)
                                             d.Close()
                                         End Sub)
            Assert.Equal(1, Contar("Profesionales", "WHERE Nombre = 'Dra. Paz'"))
        End Using
    End Sub

    ''' <summary>Herramientas > Conexión con base de datos: chooses ruta, a new database, which main() then opens.</summary>
    Private Sub Conectar(ByVal f As frmPacientes, ByVal ruta As String)
        EnDialogo(Of frmConexionBaseDatos)(AddressOf f.ToolStripMenuItem8.PerformClick,
                                           Sub(d)
                                               d.txtPath.Text = ruta
                                               d.cmdSave.PerformClick()
                                           End Sub)
    End Sub

    <Fact>
    Public Sub Backup_y_restauracion_copian_la_base_conectada_y_la_ventana_queda_vacia()
        Dim carpeta = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Using f = VentanaNueva()
            Try
                Conectar(f, Path.Combine(carpeta, "conectada.sqlite"))
                f.txtNombre.Text = "Ana"
                f.txtDni.Text = "30111222"
                f.txtDireccion.Text = "Mitre 100"
                Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
                EnDialogo(Of frmbkBaseDatos)(AddressOf f.BackUpBaseDeDatosToolStripMenuItem.PerformClick,
                                             Sub(d)
                                                 d.txtRuta.Text = carpeta
                                                 d.cmdImportar.PerformClick()
                                             End Sub)

                f.txtDireccion.Text = "Sarmiento 5"
                Responder(AddressOf f.cmdModificar.PerformClick, DialogResult.Yes, DialogResult.OK)
                EnDialogo(Of frmRestBaseDatos)(AddressOf f.RestaurarBaseDeDatosToolStripMenuItem.PerformClick,
                                               Sub(d)
                                                   d.txtRuta.Text = carpeta
                                                   d.cmdImportar.PerformClick()
                                               End Sub)
                Assert.Equal(Path.Combine(carpeta, "conectada.sqlite"), RutaBase)
                Assert.Equal("Mitre 100", obtenerDato("Pacientes", "Direccion", "30111222", "Dni", False))
                Assert.Equal("", f.txtNombre.Text)
            Finally
                DeleteSetting(Programa, "Config", "Path")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Conexion_crea_una_base_nueva_y_main_la_abre()
        Dim ruta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".sqlite")
        Using f = VentanaNueva()
            Try
                Conectar(f, ruta)
                Assert.Equal(ruta, RutaBase)
                Assert.Equal(0, Contar("Pacientes"))
            Finally
                DeleteSetting(Programa, "Config", "Path")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Compilacion_muestra_la_version_y_el_scanner_esperado()
        Using f = VentanaNueva()
            Dim vistos = Responder(AddressOf f.CompilacionToolStripMenuItem.PerformClick, DialogResult.OK)
            Assert.Contains(versionScanner, vistos.Single())
            Dim version = GetType(frmPacientes).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute).Single().InformationalVersion
            Assert.Contains(Programa & " " & version, vistos.Single())
        End Using
    End Sub

    <Fact>
    Public Sub Instalar_driver_confirma_e_instala_el_paquete_que_esta_junto_al_programa()
        Using f = VentanaNueva()
            Dim vistos = Responder(AddressOf f.mnuInstalarDriver.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal(Programa & ": Complete: Driver installation successful.", vistos.Last())
            Assert.Equal(1, Responder(AddressOf f.mnuInstalarDriver.PerformClick, DialogResult.No, DialogResult.OK).Count)
        End Using
    End Sub

    <Fact>
    Public Sub Activar_muestra_los_terminos_de_la_licencia_y_el_verificador_el_scanner()
        Using f = VentanaNueva()
            Dim vistos = Responder(AddressOf f.ActivarToolStripMenuItem.PerformClick, DialogResult.Cancel)
            Assert.StartsWith("Formulario de registro", vistos.Single())
            f.tabPacientes.SelectedTab = f.tabEscaneos
            vistos = Responder(AddressOf f.Button1.PerformClick, DialogResult.Cancel)
            Assert.StartsWith("Estabilizar temperaturas", vistos.Single())
        End Using
    End Sub
End Class
