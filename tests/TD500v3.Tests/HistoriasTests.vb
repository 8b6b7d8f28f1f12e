''' <summary>
''' Drives the main patient window through histories, readings and treatments, each test starting
''' from VentanaNueva on a new database and most registering patient Ana first. The helpers act as a
''' user would: Pulsar raises Click on any control, Responder answers the dialogs a step opens in
''' the order given and returns what they showed, and Contar checks the rows saved. Readings take
''' their values from module variables set beforehand, such as difS1Obtenido, with the scan dialog
''' answered OK. Tests run one at a time and share module state such as idPacienteSeleccionado and
''' saveOK.
''' </summary>
Public Class HistoriasTests
    ''' <summary>Registers patient Ana through the patient page.</summary>
    Private Sub Registrar(f As frmPacientes)
        f.txtNombre.Text = "Ana"
        ' Yes answers the first dialog the click opens, OK the second.
        Responder(Sub() Pulsar(f.cmdNuevo), DialogResult.Yes, DialogResult.OK)
    End Sub

    ''' <summary>Raises the control's Click, as a click on it does.</summary>
    Private Sub Pulsar(c As Control)
        ' Control.OnClick is protected and PerformClick exists only on buttons and menu items, so
        ' reflection is what lets labels and pictures such as lblClose01 and picPre1 be clicked.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Takes a reading into a slot through the scan menu, the dialog left as a finished scan leaves it.</summary>
    Private Sub Escanear(f As frmPacientes, menu As ToolStripMenuItem, par As Integer, orden As String)
        ' A reading goes to slot 2*(par-1), plus 1 for "post": par 1 post is S1(1), par 2 post
        ' S1(3), par 6 post S1(11).
        f.numLecturaSeleccionada = par
        f.ordenLecturaSeleccionada = orden
        ' OK accepts the scan dialog as a finished scan would, storing the reading in the chosen
        ' slot.
        Responder(AddressOf menu.PerformClick, DialogResult.OK)
    End Sub

    Private Function Guardar(f As frmPacientes, boton As Button) As List(Of String)
        ' Every save asks first and then reports, so Yes and OK answer both; the texts shown are
        ' returned for the tests that check them.
        Return Responder(Sub() Pulsar(boton), DialogResult.Yes, DialogResult.OK)
    End Function

    ''' <summary>What Responder sees of message boxes showing these texts.</summary>
    Private Function Avisos(ParamArray textos As String()) As String()
        ' Responder records a message box as its caption, the program's name, then ": " and the
        ' message.
        Return textos.Select(Function(t) "TD500v3: " & t).ToArray()
    End Function

    Private Sub Reelegir(f As frmPacientes)
        ' Deselecting and selecting the first history again makes the window reload it.
        f.lstDatos.Items(0).Selected = False
        f.lstDatos.Items(0).Selected = True
    End Sub

    <Fact>
    Public Sub Dos_pares_guardados_en_una_historia_se_ven_al_volver_a_elegirla()
        Using f = VentanaNueva()
            Registrar(f)
            ' The scan stores this value as the reading's S1, checked below in slots 1 and 3.
            difS1Obtenido = 0.5
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            Escanear(f, f.mnuEscaneoTotal, 1, "post")
            difS1Obtenido = 0.25
            Responder(Sub() Pulsar(f.cmdEscaneoLumbar), DialogResult.OK)
            Escanear(f, f.mnuEscaneoLumbar, 2, "post")
            Guardar(f, f.cmdGuardarLecturas)
            ' Deselected, the pairs are cleared; selecting again must bring them back from what
            ' was saved.
            f.lstDatos.Items(0).Selected = False
            Assert.Equal("", f.cmdAddPost2.Tag)
            f.lstDatos.Items(0).Selected = True
            Assert.Equal("total", f.cmdAddPre1.Tag)
            Assert.Equal("lumbar", f.cmdAddPost2.Tag)
            Assert.Equal(0.5, f.S1(1))
            Assert.Equal(0.25, f.S1(3))
            Assert.NotNull(f.picPost2.Image)
            ' Once readings are saved, the history's third column reads "Si".
            Assert.Equal("Si", f.lstDatos.Items(0).SubItems(2).Text)
            ' Saved again, the open history's readings are replaced.
            Guardar(f, f.cmdGuardarLecturas)
            ' The second save keeps one history and four readings, one per slot filled, instead of
            ' adding four more.
            Assert.Equal(1, Contar("Historias_Clinicas"))
            Assert.Equal(4, Contar("Lecturas"))
            Assert.False(saveOK)
        End Using
    End Sub

    <Fact>
    Public Sub La_vista_previa_de_una_lectura_nombra_al_paciente_en_pantalla_con_su_edad()
        Using f = VentanaNueva()
            ' No patient opened through Archivo, Abrir.
            idPacienteSeleccionado = 0
            ' One day past the 46th birthday, so the age shown is 46 whatever today is.
            f.dtFechaNacimiento.Value = Today.AddYears(-46).AddDays(-1)
            Registrar(f)
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            Guardar(f, f.cmdGuardarLecturas)
            ' Clicking pair 1's pre picture opens the reading's window and printing from it opens
            ' the report; Single checks that each opens once.
            Pulsar(f.picPre1)
            Dim lectura = Application.OpenForms.OfType(Of frmLecturaSeleccionada)().Single()
            lectura.toolPrint.PerformClick()
            Dim reporte = Application.OpenForms.OfType(Of frmReportes)().Single()
            Dim grilla = reporte.CrystalReportViewer1.Controls.OfType(Of DataGridView)().Single()
            ' Drawn as the window shows it: the pre's picture and no post.
            grilla.DrawToBitmap(New Bitmap(grilla.Width, grilla.Height), grilla.ClientRectangle)
            Dim fila = grilla.Rows(0)
            Assert.Equal("Ana", fila.Cells("Nombre_Paciente").Value)
            Assert.Equal(46, fila.Cells("Edad_Paciente").Value)
            reporte.Close()
            lectura.Close()
        End Using
    End Sub

    <Fact>
    Public Sub El_tratamiento_se_registra_se_muestra_y_se_modifica()
        Using f = VentanaNueva()
            Registrar(f)
            ' Saving with no readings opens today's history.
            Guardar(f, f.cmdGuardarLecturas)
            f.txtOCC.Text = "C1"
            f.cboTipoTratamiento.SelectedIndex = 1
            ' A first save registers the treatment; a later save of the same history modifies it
            ' instead, with its own two messages, and leaves one row.
            Assert.Equal(Avisos(Recurso.Confirma_registrar_tratamiento, Recurso.El_tratamiento_fue_registroado_correctamente), Guardar(f, f.cmdGuardarTratamiento))
            Reelegir(f)
            Assert.Equal("C1", f.txtOCC.Text)
            Assert.Equal(1, f.cboTipoTratamiento.SelectedIndex)
            ' Once a treatment is saved, the history's second column reads Recurso.Listado.
            Assert.Equal(Recurso.Listado, f.lstDatos.Items(0).SubItems(1).Text)
            f.txtOCC.Text = "C2"
            Assert.Equal(Avisos(Recurso.Confirma_modificar_los_datos_del_tratamiento_seleccionado, Recurso.Tratamiento_modificado_correctamente), Guardar(f, f.cmdGuardarTratamiento))
            Reelegir(f)
            Assert.Equal("C2", f.txtOCC.Text)
            Assert.Equal(1, Contar("Tratamientos"))
        End Using
    End Sub

    <Fact>
    Public Sub Eliminar_la_historia_borra_sus_lecturas_y_su_tratamiento()
        Using f = VentanaNueva()
            Registrar(f)
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            Guardar(f, f.cmdGuardarLecturas)
            Guardar(f, f.cmdGuardarTratamiento)
            ' Deleting a history asks once; Yes is its only answer.
            Responder(Sub() Pulsar(f.cmdEliminarHC), DialogResult.Yes)
            Assert.Empty(f.lstDatos.Items)
            Assert.Equal("", f.cmdAddPre1.Tag)
            ' The sum is zero only if the history, its reading and its treatment are all gone.
            Assert.Equal(0, Contar("Lecturas") + Contar("Tratamientos") + Contar("Historias_Clinicas"))
            ' Deleting the patient deletes his histories too.
            Guardar(f, f.cmdGuardarLecturas)
            ' Deleting the patient asks first and then reports, hence Yes and OK.
            Responder(AddressOf f.cmdEliminar.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal(0, Contar("Historias_Clinicas"))
        End Using
    End Sub

    <Fact>
    Public Sub Cada_negativa_se_muestra_una_vez()
        Using f = VentanaNueva()
            Dim vistos As New List(Of String)
            ' With no patient chosen, each of these buttons refuses with one message, the first
            ' four of the expected list.
            For Each boton In {f.cmdGuardarLecturas, f.cmdGuardarTratamiento, f.cmdEscaneoTotal, f.cmdEliminarHC}
                vistos.AddRange(Responder(Sub() Pulsar(boton), DialogResult.OK))
            Next
            Registrar(f)
            ' With a patient but no history, saving a treatment gives the fifth refusal.
            vistos.AddRange(Responder(Sub() Pulsar(f.cmdGuardarTratamiento), DialogResult.OK))
            ' A history as main() leaves one older than a day: closed.
            Using conexion As New SQLiteConnection(stringConexionSQL)
                conexion.Open()
                ' Bloqueado 1 and a date long past make a closed history for patient 1.
                Dim comando As New SQLiteCommand("INSERT INTO Historias_Clinicas (ID_Paciente, Fecha, Bloqueado) VALUES (@paciente, @fecha, @bloqueado)", conexion)
                comando.Parameters.AddWithValue("@paciente", 1)
                comando.Parameters.AddWithValue("@fecha", "2020-01-01 10:00:00")
                comando.Parameters.AddWithValue("@bloqueado", 1)
                comando.ExecuteNonQuery()
            End Using
            idPacienteSeleccionado = 1
            ' The texts of opening patient 1 are left out of the expected list.
            Responder(AddressOf f.mnuOpen.PerformClick, DialogResult.OK)
            f.lstDatos.Items(0).Selected = True
            For Each boton In {f.cmdGuardarTratamiento, f.cmdEliminarHC}
                vistos.AddRange(Responder(Sub() Pulsar(boton), DialogResult.OK))
            Next
            ' Yes confirms saving the readings; No declines the new history a closed one calls
            ' for, so the history count stays 1.
            vistos.AddRange(Responder(Sub() Pulsar(f.cmdGuardarLecturas), DialogResult.Yes, DialogResult.No))
            For par = 1 To 6
                ' Marking every post as taken leaves no free pair, so the next scan is refused.
                f.Controls.Find("cmdAddPost" & par, True)(0).Tag = "total"
            Next
            vistos.AddRange(Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK))
            Assert.Equal(Avisos(Recurso.Debe_seleccionar_un_paciente_antes_de_guardarLlecturas, Recurso.Debe_seleccionar_un_paciente_antes_de_guardar_tratamiento,
                                Recurso.Debe_seleccionar_un_paciente_antes_de_iniciar_lecturas, Recurso.Debe_seleccionar_una_historia_clinica_para_eliminar,
                                Recurso.No_ha_seleccionado_o_creado_una_historia_clinica, Recurso.Historia_clinica_cerrada, Recurso.No_puede_eliminar_una_historia_clinica_cerrada,
                                Recurso.Confirma_guardar_lecturas, Recurso.Historia_clinica_cerrada_desea_crear_una_nueva, Recurso.No_se_pueden_crear_mas_de_6_pares_de_lecturas), vistos)
            Assert.Equal(1, Contar("Historias_Clinicas"))
            Assert.Equal(0, Contar("Tratamientos"))
        End Using
    End Sub

    <Fact>
    Public Sub Las_capturas_de_afecciones_dibujan_la_lectura_de_su_casilla()
        Using f = VentanaNueva()
            Registrar(f)
            ' Different S1 values make the two slots' charts differ, so the test can tell which
            ' slot a click draws.
            difS1Obtenido = 0.5
            Escanear(f, f.mnuEscaneoLumbar, 2, "pre")
            difS1Obtenido = 0
            Escanear(f, f.mnuEscaneoLumbar, 6, "post")
            Guardar(f, f.cmdGuardarLecturas)
            ' What the chart of slot i's readings draws.
            Dim dibujo = Function(i As Integer) imageToBytes(dibujarafeccionesLumbar_1(f.S1(i), f.L5(i), f.L4(i), f.L3(i), f.L2(i), f.L1(i)))
            ' Slot 2 is pair 2's pre, slot 11 pair 6's post.
            Assert.NotEqual(dibujo(2), dibujo(11))
            ' The capture beside a pre or post draws that slot's reading into Pic_Organos.
            Pulsar(f.PicPre2_a)
            Assert.Equal(dibujo(2), imageToBytes(f.Pic_Organos.Image))
            Assert.Equal(Color.Black, f.Pic_Nervioso.BackColor)
            Pulsar(f.PicPost6_a)
            Assert.Equal(dibujo(11), imageToBytes(f.Pic_Organos.Image))
            Assert.NotNull(f.Pic_Nervioso.Image)
        End Using
    End Sub

    <Fact>
    Public Sub Ver_grafico_de_lineas_vuelve_a_dibujar_las_lecturas()
        Using f = VentanaNueva()
            Registrar(f)
            S1_I_Obtenido = 30
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            Guardar(f, f.cmdGuardarLecturas)
            Dim lineas = f.mnuGraficoLineas.Checked
            Dim antes = imageToBytes(f.picPre1.Image)
            ' Toggling the menu redraws the saved readings; toggling back must give the same bytes
            ' as before.
            f.mnuGraficoLineas.PerformClick()
            Assert.NotEqual(lineas, f.mnuGraficoLineas.Checked)
            Assert.NotEqual(antes, imageToBytes(f.picPre1.Image))
            f.mnuGraficoLineas.PerformClick()
            Assert.Equal(antes, imageToBytes(f.picPre1.Image))
        End Using
    End Sub

    <Fact>
    Public Sub La_X_de_un_par_lo_quita_y_el_escaneo_siguiente_lo_vuelve_a_abrir()
        Using f = VentanaNueva()
            Registrar(f)
            f.tabPacientes.SelectedTab = f.tabEscaneos
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            ' The second scan opens pair 2, which must stay showing after pair 1 is closed.
            Responder(Sub() Pulsar(f.cmdEscaneoTotal), DialogResult.OK)
            Pulsar(f.lblClose01)
            Assert.False(f.panelLectura1.Visible)
            Assert.True(f.panelLectura2.Visible)
            Assert.Equal("", f.cmdAddPre1.Tag)
            Assert.Null(f.picPre1.Image)
            Assert.True(saveOK)
            ' The next scan reuses the freed pair 1.
            Responder(Sub() Pulsar(f.cmdEscaneoCervical), DialogResult.OK)
            Assert.True(f.panelLectura1.Visible)
            Assert.Equal("cervical", f.cmdAddPre1.Tag)
            ' saveOK is shared by the tests, so it is set back to keep it from carrying into later
            ' ones.
            saveOK = False
        End Using
    End Sub

    <Fact>
    Public Sub Los_botones_nuevo_paciente_y_neurocalometro_hacen_lo_de_su_menu()
        Using f = VentanaNueva()
            Registrar(f)
            ' The clear button leaves no patient selected.
            Pulsar(f.cmdLimpiarCampos)
            Assert.Equal("", f.lblPacienteSeleccionado.Text)
            ' Single demands exactly one dialog, whose recorded text starts with its caption;
            ' Cancel closes it.
            Assert.StartsWith("Neuro calometro", Assert.Single(Responder(Sub() Pulsar(f.cmdNeurocalometro), DialogResult.Cancel)))
        End Using
    End Sub
End Class
