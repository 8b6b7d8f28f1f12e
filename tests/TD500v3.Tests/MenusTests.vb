''' <summary>The main window's menus that open the program's other parts.</summary>
Public Class MenusTests
    <Fact>
    Public Sub Profesional_guarda_los_datos_del_profesional()
        Using f = VentanaNueva()
            ' The dialog stays open after cmdNuevo's message is answered, so the callback closes
            ' it itself.
            EnDialogo(Of frmProfesional)(AddressOf f.mnuProfesional.PerformClick,
                                         Sub(d)
                                             d.txtNombre.Text = "Dra. Paz"
                                             Responder(AddressOf d.cmdNuevo.PerformClick, DialogResult.OK)
                                             d.Close()
                                         End Sub)
            ' Looking the row up by Nombre in Profesionales proves the name was written to the
            ' database.
            Assert.Equal("Dra. Paz", obtenerDato("Profesionales", "Nombre", "Dra. Paz", "Nombre", False))
        End Using
    End Sub

    ''' <summary>Herramientas > Conexión con base de datos: chooses ruta, a new database, which main() then opens.</summary>
    Private Sub Conectar(ByVal f As frmPacientes, ByVal ruta As String)
        ' Saving the path stores the Config\Path setting, which the callers delete in Finally so
        ' later tests do not inherit this database.
        EnDialogo(Of frmConexionBaseDatos)(AddressOf f.ToolStripMenuItem8.PerformClick,
                                           Sub(d)
                                               d.txtPath.Text = ruta
                                               d.cmdSave.PerformClick()
                                           End Sub)
    End Sub

    ''' <summary>Herramientas > BackUp or Restaurar: the copy's folder is carpeta. Returns the messages it shows, answered with respuestas.</summary>
    Private Function Copiar(ByVal menu As ToolStripMenuItem, ByVal carpeta As String, ParamArray respuestas As DialogResult()) As List(Of String)
        Dim vistos As List(Of String) = Nothing
        ' Both copy dialogs are taken as a plain Form and their controls found by name, so one
        ' helper serves the backup and the restore menus.
        EnDialogo(Of Form)(AddressOf menu.PerformClick, Sub(d)
                                                           d.Controls.Find("txtRuta", True).Single().Text = carpeta
                                                           ' Responder answers each message box raised by
                                                           ' cmdImportar with respuestas in order and returns
                                                           ' the texts it saw, which become the result.
                                                           vistos = Responder(AddressOf CType(d.Controls.Find("cmdImportar", True).Single(), Button).PerformClick, respuestas)
                                                       End Sub)
        Return vistos
    End Function

    <Fact>
    Public Sub Backup_y_restauracion_copian_la_base_conectada_y_la_ventana_queda_vacia()
        ' A new random folder holds the connected database and its backups, so runs never share
        ' files.
        Dim carpeta = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Using f = VentanaNueva()
            Try
                ' Connecting first makes RutaBase a file inside carpeta, which the backup then
                ' copies.
                Conectar(f, Path.Combine(carpeta, "conectada.sqlite"))
                f.txtNombre.Text = "Ana"
                f.txtDni.Text = "30111222"
                f.txtDireccion.Text = "Mitre 100"
                ' Saving asks for confirmation and then reports the result, hence Yes followed by
                ' OK.
                Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
                Copiar(f.BackUpBaseDeDatosToolStripMenuItem, carpeta)

                ' A second backup into the same folder replaces the first.
                f.txtDireccion.Text = "Sarmiento 5"
                Responder(AddressOf f.cmdModificar.PerformClick, DialogResult.Yes, DialogResult.OK)
                Copiar(f.BackUpBaseDeDatosToolStripMenuItem, carpeta)

                f.txtDireccion.Text = "Belgrano 9"
                Responder(AddressOf f.cmdModificar.PerformClick, DialogResult.Yes, DialogResult.OK)
                ' The restore brings back the second backup, so the Belgrano 9 change made after
                ' it is lost.
                Copiar(f.RestaurarBaseDeDatosToolStripMenuItem, carpeta)
                ' After the restore the connection still names conectada.sqlite.
                Assert.Equal(Path.Combine(carpeta, "conectada.sqlite"), RutaBase)
                Assert.Equal("Sarmiento 5", obtenerDato("Pacientes", "Direccion", "30111222", "Dni", False))
                ' The restore leaves the patient fields empty, as the test's name requires.
                Assert.Equal("", f.txtNombre.Text)
                ' A folder with no backup is refused and the database in use stays.
                Assert.Single(Copiar(f.RestaurarBaseDeDatosToolStripMenuItem, Path.Combine(carpeta, "vacia"), DialogResult.OK))
                Assert.Equal("Sarmiento 5", obtenerDato("Pacientes", "Direccion", "30111222", "Dni", False))
            Finally
                DeleteSetting(Programa, "Config", "Path")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Conexion_crea_una_base_nueva_y_main_la_abre()
        ' A random name in the temp folder gives a file that does not exist yet, so Conectar has
        ' to create it.
        Dim ruta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".sqlite")
        Using f = VentanaNueva()
            Try
                Conectar(f, ruta)
                Assert.Equal(ruta, RutaBase)
                ' A newly created database starts with no patients.
                Assert.Equal(0, Contar("Pacientes"))
            Finally
                DeleteSetting(Programa, "Config", "Path")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Compilacion_muestra_la_version_y_el_scanner_esperado()
        Using f = VentanaNueva()
            ' The Compilación entry shows a single message box; its text must name the expected
            ' scanner version and the program with the assembly's informational version.
            Dim vistos = Responder(AddressOf f.CompilacionToolStripMenuItem.PerformClick, DialogResult.OK)
            Assert.Contains(versionScanner, vistos.Single())
            ' The version is read from the assembly frmPacientes lives in, so the check follows
            ' whatever version the build stamps.
            Dim version = GetType(frmPacientes).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute).Single().InformationalVersion
            Assert.Contains(Programa & " " & version, vistos.Single())
        End Using
    End Sub

    <Fact>
    Public Sub Instalar_driver_confirma_e_instala_el_paquete_que_esta_junto_al_programa()
        Using f = VentanaNueva()
            ' Yes confirms the installation and OK dismisses the result, which is the last message
            ' seen.
            Dim vistos = Responder(AddressOf f.mnuInstalarDriver.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal(Programa & ": Complete: Driver installation successful.", vistos.Last())
            ' Answering No stops at the question, so only one box appears.
            Assert.Equal(1, Responder(AddressOf f.mnuInstalarDriver.PerformClick, DialogResult.No, DialogResult.OK).Count)
            ' With a second package that fails, both outcomes are shown.
            Dim otro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otro.inf")
            File.WriteAllText(otro, "")
            Try
                vistos = Responder(AddressOf f.mnuInstalarDriver.PerformClick, DialogResult.Yes, DialogResult.OK)
            Finally
                ' The extra package is removed even if the click throws, so other tests see a
                ' single package.
                File.Delete(otro)
            End Try
            Assert.Contains("Complete: Driver installation successful.", vistos.Last())
            Assert.Contains("Driver installation failed. Error code = 0x2.", vistos.Last())
        End Using
    End Sub

    <Fact>
    Public Sub El_boton_de_escaneos_abre_el_verificador_del_scanner()
        Using f = VentanaNueva()
            f.tabPacientes.SelectedTab = f.tabEscaneos
            Dim abierto As Form = Nothing
            ' The opened dialog is captured as a plain Form so its type can be checked afterwards;
            ' closing it lets the click return.
            EnDialogo(Of Form)(AddressOf f.Button1.PerformClick, Sub(d)
                                                                    abierto = d
                                                                    d.Close()
                                                                End Sub)
            Assert.IsType(Of frmverificador)(abierto)
        End Using
    End Sub

    ''' <summary>
    ''' dup and dup2 from libc let the test point file descriptor 1, standard output, at a file and
    ''' back again.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer

    <Fact>
    Public Sub Instalar_Crystal_Reports_corre_el_instalador_que_esta_junto_al_programa()
        ' The program's folder is the test host's: the build's copy of the installer goes there too.
        Dim instalador = Path.Combine(Application.StartupPath, "CRRedist2008_x86.msi")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CRRedist2008_x86.msi"), instalador, True)
        Dim salida = Path.GetTempFileName()
        ' The installer writes to the output it inherits: this test's, sent to salida meanwhile.
        Using f = VentanaNueva(), archivo = File.OpenWrite(salida)
            ' A duplicate of the current standard output is kept so it can be restored after the
            ' click.
            Dim consola = dup(1)
            ' Descriptor 1 now refers to salida's file, so a process started by the click inherits
            ' it and writes there.
            dup2(archivo.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            Try
                f.InstalarCrystalReportsToolStripMenuItem.PerformClick()
            Finally
                ' Restored in Finally so the test host's output is never left redirected, and the
                ' copied installer is removed.
                dup2(consola, 1)
                File.Delete(instalador)
            End Try
        End Using
        ' The output must begin with the line the installer prints, which shows the menu ran the
        ' copy beside the program.
        Assert.StartsWith("Stand-in for CRRedist2008_x86.msi:", File.ReadAllText(salida))
    End Sub
End Class
