''' <summary>
''' Drives the patient form end to end: each test opens a fresh main window with VentanaNueva, fills
''' its text boxes, clicks its buttons and answers the message boxes they raise through Responder,
''' then checks both the form and the database through existePaciente, obtenerDato and ultimoID.
''' Abrir opens the search dialog from a given menu or tool-strip item, types a filter and opens the
''' patient only when exactly one row is selected, otherwise closing the dialog so the test never
''' blocks on it. The first test walks one record through its life in order, creating it, finding it
''' by name and by DNI, modifying and deleting it, so each step relies on the state the previous one
''' left. The other two check that a blank name is refused with a warning and that a repeated name
''' is stored only after Yes, with ultimoID going from 1 to 2 just then.
''' </summary>
Public Class PacientesTests
    ''' <summary>Archivo > Abrir (or its tool-strip button): types filtro in the dialog's search box and opens the patient found.</summary>
    Private Sub Abrir(ByVal abrirPaciente As ToolStripItem, ByVal filtro As String)
        EnDialogo(Of frmPacientesAbrir)(AddressOf abrirPaciente.PerformClick,
                                       Sub(d)
                                           d.txtNombre.Text = filtro
                                           If d.gridPacientes.SelectedRows.Count = 1 Then d.cmdOpen.PerformClick() Else d.Close()
                                       End Sub)
    End Sub

    <Fact>
    Public Sub Un_paciente_nuevo_se_guarda_se_encuentra_por_nombre_y_por_dni_se_modifica_y_se_elimina()
        Using f = VentanaNueva()
            f.txtNombre.Text = "Ana Gómez"
            f.txtDni.Text = "28123456"
            f.txtLocalidad.Text = "Rosario"
            Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.True(existePaciente("Ana Gómez", 0))
            Assert.Equal("Ana Gómez -  - Rosario", f.lblPacienteSeleccionado.Text)

            f.mnuLimpiarCampos.PerformClick()
            Abrir(f.mnuOpen, "Gómez")
            Assert.Equal("28123456", f.txtDni.Text)
            f.mnuNuevoPaciente.PerformClick()
            Assert.Equal("", f.txtDni.Text)
            Abrir(f.mnuAbrirPaciente, "28123456")
            Assert.Equal("Ana Gómez", f.txtNombre.Text)

            f.txtDireccion.Text = "Mitre 100"
            Responder(AddressOf f.cmdModificar.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal("Mitre 100", obtenerDato("Pacientes", "Direccion", "28123456", "Dni", False))

            Responder(AddressOf f.cmdEliminar.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.False(existePaciente("Ana Gómez", 0))
            Assert.Equal("", f.txtNombre.Text)
            Assert.False(f.cmdModificar.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Sin_nombre_no_se_guarda_y_lo_avisa()
        Using f = VentanaNueva()
            f.txtNombre.Text = "  "
            Assert.Equal({"TD500v3: " & Recurso.Debe_ingresar_al_menos_el_nombre_del_paciente}, Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.OK))
            Assert.Equal(0, ultimoID("Pacientes"))
        End Using
    End Sub

    <Fact>
    Public Sub Un_nombre_repetido_se_guarda_solo_si_se_confirma()
        Using f = VentanaNueva()
            f.txtNombre.Text = "Luis"
            Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal({"TD500v3: " & Recurso.El_paciente_ya_existe_desea_continuar_de_todos_modos}, Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.No))
            Assert.Equal(1, ultimoID("Pacientes"))
            Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
            Assert.Equal(2, ultimoID("Pacientes"))
        End Using
    End Sub
End Class
