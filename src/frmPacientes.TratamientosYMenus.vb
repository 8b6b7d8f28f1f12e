' Handles the patient form's treatment page, its menus and the buttons of the pre and post reading
' slots. The save and delete handlers act on the row selected in lstDatos: its Tag holds the
' clinical history ID, ImageIndex 1 marks a closed history, and sub-item 1 shows its treatment, or
' "No" when it has none. Those handlers write to the Tratamientos, Historias_Clinicas and Lecturas
' tables of the SQLite database named by stringConexionSQL. The menu handlers mostly open modal
' dialogs, and use the shared fields idPaciente, saveOK and msgError. Each slot button stores its
' slot number and phase in numLecturaSeleccionada and ordenLecturaSeleccionada, enables the scan
' types that the paired slot allows, and opens mnuEscaneos.
#Region "Imports"

Imports TD500v3.My.Resources
Imports System.IO.Ports
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SQLite


#End Region

Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

#Region "Variables Generales del Formulario"


#End Region

#Region "Menú Archivo"

    ''' <summary>
    ''' Deletes the selected history's treatment. The history row itself is also deleted when its
    ''' sub-item 2 reads "No"; otherwise the row stays and only its treatment column is reset to
    ''' "No".
    ''' </summary>
    Private Sub cmdEliminarTratamiento_Click(sender As Object, e As EventArgs) Handles cmdEliminarTratamiento.Click

        ' With an empty list or no selection there is nothing to act on, and SelectedItems(0)
        ' below would throw.
        If lstDatos.Items.Count = 0 Then Exit Sub
        If lstDatos.SelectedItems.Count = 0 Then Exit Sub

        ' ImageIndex 1 marks a closed history. Its treatment cannot be removed, so the handler
        ' stops before asking for confirmation.
        If lstDatos.SelectedItems(0).ImageIndex = 1 Then
            MsgBox(Recurso.Historia_clinica_cerrada, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Answering No leaves the database and the list untouched.
        If MsgBox(Recurso.Confirma_eliminar_definitivamente_el_tratamiento, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim conn As SQLiteConnection = Nothing
        Try

            ' Each Catch branch sets the cursor back and closes the connection, because there is
            ' no Finally block to do it.
            Me.Cursor = Cursors.WaitCursor

            Dim sSQLCommand As String
            ' The history ID is turned into an integer before it is placed in the SQL text. A Tag
            ' that cannot be converted throws here, before the connection exists, and is reported
            ' by the general Catch.
            sSQLCommand = String.Format("DELETE FROM Tratamientos WHERE ID_HC = {0}", Convert.ToInt32(lstDatos.SelectedItems(0).Tag))
            conn = New SQLiteConnection(stringConexionSQL)
            Dim cmd As SQLiteCommand = New SQLiteCommand(sSQLCommand, conn)

            ' The connection opens only after both objects are built. Both deletes share it, so
            ' the second statement needs no reopen.
            conn.Open()
            cmd.ExecuteNonQuery()

            ' Sub-item 2 decides how far the delete goes. Sub-item 1 is the column that
            ' cmdGuardarTratamiento reads as "No" for a history with no treatment.
            If lstDatos.SelectedItems(0).SubItems(2).Text = "No" Then
                ' Runs only after the Tratamientos rows for the same ID are gone, so no treatment
                ' row is left pointing at the deleted history.
                sSQLCommand = String.Format("DELETE FROM Historias_Clinicas WHERE ID = {0}", Convert.ToInt32(lstDatos.SelectedItems(0).Tag))
                cmd = New SQLiteCommand(sSQLCommand, conn)
                cmd.ExecuteNonQuery()
                ' The row goes away only after both statements succeed. If either one throws, the
                ' list still shows the row.
                lstDatos.Items.RemoveAt(lstDatos.SelectedItems(0).Index)
            Else
                ' The row stays, with its treatment column set to "No". The next save on this row
                ' then takes the INSERT branch of cmdGuardarTratamiento.
                lstDatos.SelectedItems(0).SubItems(1).Text = "No"

            End If

            ' Closed before the form is updated, so the connection does not stay open while the
            ' confirmation box waits.
            conn.Close()
            ' Called only after the deletes have succeeded. A failure above jumps straight to a
            ' Catch and skips it.
            limpiarTratamientos()

            Me.Cursor = Cursors.Default
            ' The cursor is restored before the modal box, so the user does not see a wait cursor
            ' while reading it.
            MsgBox(Recurso.tratamientos_eliminados, MsgBoxStyle.Information)

        Catch ex As SQLiteException
            ' This branch handles database errors. The SQL message is shown with an "Error SQL"
            ' prefix, which tells it apart from other failures.
            If conn IsNot Nothing Then conn.Close()
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            ' Covers anything else, for example a failed integer conversion of the Tag or a
            ' missing sub-item.
            If conn IsNot Nothing Then conn.Close()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Registers the treatment page as the selected history's treatment or, when the history has
    ''' one, writes the page over it.
    ''' </summary>
    Private Sub cmdGuardarTratamiento_Click(sender As Object, e As EventArgs) Handles cmdGuardarTratamiento.Click

        ' idPaciente is 0 until a patient has been opened. Without one, the INSERT would have no
        ' patient ID to store.
        If idPaciente = 0 Then
            MsgBox(Recurso.Debe_seleccionar_un_paciente_antes_de_guardar_tratamiento, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A history row must be selected, because its Tag supplies ID_HC for both the INSERT and
        ' the UPDATE.
        If lstDatos.SelectedItems.Count = 0 Then
            MsgBox(Recurso.No_ha_seleccionado_o_creado_una_historia_clinica, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If lstDatos.SelectedItems(0).ImageIndex = 1 Then
            MsgBox(Recurso.Historia_clinica_cerrada, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Column 1 of the row reads "No" while the history has no treatment.
        Dim nuevo As Boolean = (lstDatos.SelectedItems(0).SubItems(1).Text = "No")
        ' The same confirmation step serves both cases; only the prompt text depends on nuevo.
        If MsgBox(If(nuevo, Recurso.Confirma_registrar_tratamiento, Recurso.Confirma_modificar_los_datos_del_tratamiento_seleccionado), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Built once and used three times: for the column list, the parameter names and the
            ' values. The keys must match the Tratamientos column names exactly.
            Dim campos = cajasTratamiento()
            Using conn As New SQLiteConnection(stringConexionSQL)
                ' The UPDATE text is built first and is kept when nuevo is False. For example, the
                ' keys OCC and S produce "OCC = @OCC, S = @S". ID_Paciente, ID_Profesional and
                ' Fecha are not touched, so an edit keeps the original patient, professional and
                ' date.
                Dim cmd As New SQLiteCommand("UPDATE Tratamientos SET ID_Tipo = @ID_Tipo, NoAsiste = @NoAsiste, " & String.Join(", ", campos.Keys.Select(Function(c) c & " = @" & c)) & " WHERE ID_HC = @ID_HC", conn)
                If nuevo Then
                    ' Replaces the UPDATE text on the same command. The columns and the "@"
                    ' placeholders are joined from the same keys in the same order, so each value
                    ' lines up with its column. Only this branch adds the parameters below.
                    cmd.CommandText = "INSERT INTO Tratamientos (ID_HC, ID_Paciente, ID_Profesional, ID_Tipo, Fecha, NoAsiste, " & String.Join(", ", campos.Keys) &
                                      ") VALUES (@ID_HC, @ID_Paciente, @ID_Profesional, @ID_Tipo, @Fecha, @NoAsiste, @" & String.Join(", @", campos.Keys) & ")"
                    cmd.Parameters.AddWithValue("@ID_Paciente", idPaciente)
                    ' Profesionales holds the one professional using the program.
                    cmd.Parameters.AddWithValue("@ID_Profesional", ultimoID("Profesionales"))
                    ' Stored as text, year first, with a 24-hour clock, so the text sorts in time
                    ' order.
                    cmd.Parameters.AddWithValue("@Fecha", Now.ToString("yyyy-MM-dd HH:mm:ss"))
                End If
                ' The history ID is added in both cases. For an UPDATE it is the only row filter,
                ' so the single treatment row of this history is rewritten.
                cmd.Parameters.AddWithValue("@ID_HC", Convert.ToInt32(lstDatos.SelectedItems(0).Tag))
                ' Stores the list position of the type, not its text. Position 0 is what gives the
                ' row the Ajustes label after the save.
                cmd.Parameters.AddWithValue("@ID_Tipo", cboTipoTratamiento.SelectedIndex)
                ' The checkbox is stored as 1 or 0.
                cmd.Parameters.AddWithValue("@NoAsiste", If(chkNoAsistio.Checked, 1, 0))
                For Each campo In campos
                    ' Each box's text goes in as a string. An empty box stores an empty string,
                    ' not NULL.
                    cmd.Parameters.AddWithValue("@" & campo.Key, campo.Value.Text)
                Next
                ' Opened only after every parameter is in place. The Using block closes the
                ' connection even if ExecuteNonQuery throws.
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using

            ' The same label agregarHistoriaClinica gives a history's treatment column.
            lstDatos.SelectedItems(0).SubItems(1).Text = If(cboTipoTratamiento.SelectedIndex = 0, Recurso.Ajustes, Recurso.Listado)
            ' Once a treatment exists, its type can no longer be changed from this page. Later
            ' saves take the UPDATE path with whatever index the combo still holds.
            cboTipoTratamiento.Enabled = False

            Me.Cursor = Cursors.Default
            ' nuevo still reflects the state before the save, so the message says either
            ' "registered" or "modified".
            MsgBox(If(nuevo, Recurso.El_tratamiento_fue_registroado_correctamente, Recurso.Tratamiento_modificado_correctamente), MsgBoxStyle.Information)

        Catch ex As SQLiteException
            ' There is no Finally block, so each Catch restores the cursor itself. The list row is
            ' left as it was, because the label update above is skipped.
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The treatment page's text boxes by the Tratamientos column each one holds.
    ''' </summary>
    Private Function cajasTratamiento() As Dictionary(Of String, TextBox)
        ' The order of the entries fixes the column order of the INSERT text. The keys do not
        ' always follow the box names: S is filled from txtLS, and Observaciones from
        ' txtObservacionesPaciente. Its 29 entries are the columns written besides the fixed ones.
        ' A new dictionary is built on every call, so it always holds the current controls.
        Return New Dictionary(Of String, TextBox) From {
            {"OCC", txtOCC}, {"S", txtLS}, {"I_I", txtLII}, {"I_D", txtLID},
            {"L5", txtL5}, {"L4", txtL4}, {"L3", txtL3}, {"L2", txtL2}, {"L1", txtL1},
            {"D12", txtD12}, {"D11", txtD11}, {"D10", txtD10}, {"D9", txtD9}, {"D8", txtD8}, {"D7", txtD7},
            {"D6", txtD6}, {"D5", txtD5}, {"D4", txtD4}, {"D3", txtD3}, {"D2", txtD2}, {"D1", txtD1},
            {"C7", txtC7}, {"C6", txtC6}, {"C5", txtC5}, {"C4", txtC4}, {"C3", txtC3}, {"C2", txtC2}, {"C1", txtC1},
            {"Observaciones", txtObservacionesPaciente}}
    End Function

    ''' <summary>
    ''' Deletes the selected open history with its readings and its treatment.
    ''' </summary>
    Private Sub cmdEliminarHC_Click(sender As Object, e As EventArgs) Handles cmdEliminarHC.Click

        ' Unlike the treatment delete, this handler reports the missing selection instead of
        ' exiting silently.
        If lstDatos.SelectedItems.Count = 0 Then
            MsgBox(Recurso.Debe_seleccionar_una_historia_clinica_para_eliminar, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Closed histories cannot be deleted. The check runs before the confirmation, so the user
        ' is not asked for nothing.
        If lstDatos.SelectedItems(0).ImageIndex = 1 Then
            MsgBox(Recurso.No_puede_eliminar_una_historia_clinica_cerrada, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox(Recurso.Confirma_eliminar_la_historia_clinica_seleccionada, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim item As ListViewItem = lstDatos.SelectedItems(0)
            Using conn As New SQLiteConnection(stringConexionSQL)
                ' One command runs three statements. Readings and the treatment go first, then the
                ' history, so no child row is left pointing at a deleted history. All three use
                ' the one @id parameter.
                Dim cmd As New SQLiteCommand("DELETE FROM Lecturas WHERE ID_HC = @id; DELETE FROM Tratamientos WHERE ID_HC = @id; DELETE FROM Historias_Clinicas WHERE ID = @id", conn)
                cmd.Parameters.AddWithValue("@id", Convert.ToInt32(item.Tag))
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' Unselecting the row empties the slots and the treatment page through
            ' lstDatos_SelectedIndexChanged.
            item.Selected = False
            ' Removed only after the database delete has succeeded; on an exception the row stays
            ' in the list.
            lstDatos.Items.Remove(item)
            Me.Cursor = Cursors.Default

        Catch ex As SQLiteException
            ' A failure may leave some of the three deletes done, because they run as separate
            ' statements.
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click

        ' Closes every form of the application, not only this one.
        Application.Exit()

    End Sub

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click, mnuAbrirPaciente.Click

        ' When saveOK is True, the shown readings are treated as unsaved, and opening another
        ' patient would drop them, so the user must confirm.
        If saveOK Then
            If MsgBox(Recurso.No_se_han_guardado_lecturas_desea_continuar_de_todos_modos, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        ' The dialog receives the Tag "OnlyOpen" before it is shown. The Using block disposes of
        ' it once the patient has been read.
        Using frmAbrir As New frmPacientesAbrir With {.Tag = "OnlyOpen"}

            With frmAbrir
                If .ShowDialog() = DialogResult.OK Then
                    ' The chosen patient is read from idPacienteSeleccionado only after OK; on
                    ' cancel, idPaciente keeps its previous value.
                    idPaciente = idPacienteSeleccionado
                    abrirPaciente(idPaciente)
                End If
            End With

        End Using

    End Sub

    Private Sub mnuImportDataBase_Click(sender As Object, e As EventArgs) Handles mnuImportDataBase.Click

        ' Shown modeless, unlike the other dialogs here, so this form stays usable while the
        ' import form is open.
        Dim frm = New frmImportarBaseDatos
        frm.Show()

    End Sub

    Private Sub mnuProfesional_Click(sender As Object, e As EventArgs) Handles mnuProfesional.Click
        Dim frm As New frmProfesional
        ' Modal: the handler waits until the dialog closes.
        frm.ShowDialog()
    End Sub

    Private Sub BackUpBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackUpBaseDeDatosToolStripMenuItem.Click
        Dim frm As New frmbkBaseDatos
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' After a restore, or a connection to another database, nothing of the replaced data stays on
    ''' screen: the readings in the slots belong to it and cannot be saved.
    ''' </summary>
    Private Sub RestaurarBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestaurarBaseDeDatosToolStripMenuItem.Click
        Dim frm As New frmRestBaseDatos
        frm.ShowDialog()
        ' Runs whatever the dialog returned, so the screen is cleared even if no restore took
        ' place.
        saveOK = False
        ' Reuses the clear-fields menu handler with this click's arguments, instead of repeating
        ' its steps.
        mnuLimpiarCampos_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Dim frm As New frmConexionBaseDatos
        ' AndAlso calls main only after the dialog returns OK. The screen is cleared only when
        ' main also returns True; otherwise the current data stays on screen.
        If frm.ShowDialog() = DialogResult.OK AndAlso main() Then
            saveOK = False
            mnuLimpiarCampos_Click(sender, e)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New frmverificador
        frm.ShowDialog()
    End Sub

    Private Sub CompilacionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompilacionToolStripMenuItem.Click
        ' Shows the product name and version, followed by versionScanner on a second line. The
        ' menu item's own text is used as the title.
        MsgBox(Application.ProductName & " " & Application.ProductVersion & vbCrLf & "Scanner " & versionScanner, MsgBoxStyle.Information, CompilacionToolStripMenuItem.Text)
    End Sub

    Private Sub ActivarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarToolStripMenuItem.Click
        Dim frm As New registro
        frm.ShowDialog()
    End Sub

    Private Sub InstalarCrystalReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InstalarCrystalReportsToolStripMenuItem.Click
        instalarCrystalReports()
    End Sub

    ''' <summary>
    ''' The driver forms set msgError to the installer's messages and return OK.
    ''' </summary>
    Private Sub mnuInstalarDriver_Click(sender As Object, e As EventArgs) Handles mnuInstalarDriver.Click
        ' Answering No leaves msgError as it was and opens no installer form.
        If MsgBox(Recurso.Confirma_instalar_los_controladores_del_dispositivo, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Cleared first, so that a message left by an earlier run cannot be shown as this run's
        ' result.
        msgError = ""
        ' The form is chosen by the operating system's bitness. The CType gives both branches of
        ' If the common type Form.
        Dim frm As Form = If(Environment.Is64BitOperatingSystem, CType(New frmDriverScanner64, Form), New frmDriverScanner32)
        If frm.ShowDialog() = DialogResult.OK Then
            ' An OK result with an empty msgError shows the generic "installation finished" text.
            MsgBox(If(msgError <> "", msgError, Recurso.Instalacion_finalizada), MsgBoxStyle.Information)
        Else
            MsgBox(Recurso.Error_al_instalar_controlador, MsgBoxStyle.Exclamation)
        End If
    End Sub


#End Region

#Region " Menú Configurar"

    Private Sub mnuConfigurarPuerto_Click(sender As Object, e As EventArgs) Handles mnuConfigurarPuerto.Click

        ' The dialog is modal and is not disposed here; any port settings are left to the dialog
        ' itself.
        Dim frm = New frmPuertoCOM
        frm.ShowDialog()

    End Sub

#End Region

#Region "Control de Medicion PRE"

    ''' <summary>
    ''' Opens the scan-type menu for the pre reading of slot 1. MouseClick is raised only by the
    ''' mouse, so activating the button from the keyboard does not open the menu.
    ''' </summary>
    Private Sub cmdAddPre1_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre1.MouseClick

        ' A right click does nothing, so the menu opens only on other mouse buttons.
        If e.Button = MouseButtons.Right Then Exit Sub

        ' Slot and phase are set before the menu is shown, so while it is open they describe this
        ' button.
        numLecturaSeleccionada = 1
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost1.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost1.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost1.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost1.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost1.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' The menu opens at the click point, measured from the button's corner.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Mirror of the slot 1 pre handler. The post reading takes its allowed types from
    ''' cmdAddPre1.Tag, so both readings of a slot end up with the same scan type.
    ''' </summary>
    Private Sub cmdAddPost1_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost1.MouseClick

        ' Right click is ignored, as for every slot button here.
        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 1
        ordenLecturaSeleccionada = "post"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPre1.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre1.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre1.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre1.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre1.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' The menu opens only after its items have been enabled or disabled for this slot.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 2, pre phase. The allowed types follow cmdAddPost2.Tag by the same rule as slot 1.
    ''' </summary>
    Private Sub cmdAddPre2_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre2.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        ' Overwrites whatever slot the last button left in the shared fields.
        numLecturaSeleccionada = 2
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost2.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost2.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost2.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost2.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost2.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPre2.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 2, post phase. It is limited by cmdAddPre2.Tag, so a cervical pre reading, for
    ''' instance, leaves only mnuEscaneoCervical enabled.
    ''' </summary>
    Private Sub cmdAddPost2_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost2.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 2
        ordenLecturaSeleccionada = "post"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPre2.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre2.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre2.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre2.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre2.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPost2.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 3, pre phase. The allowed types are read from cmdAddPost3.Tag.
    ''' </summary>
    Private Sub cmdAddPre3_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre3.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        ' Slot number 3 and phase "pre" are stored before the menu opens.
        numLecturaSeleccionada = 3
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost3.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost3.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost3.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost3.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost3.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPre3.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 3, post phase. The allowed types are read from cmdAddPre3.Tag.
    ''' </summary>
    Private Sub cmdAddPost3_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost3.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 3
        ordenLecturaSeleccionada = "post"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPre3.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre3.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre3.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre3.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre3.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPost3.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 4, pre phase. The allowed types are read from cmdAddPost4.Tag.
    ''' </summary>
    Private Sub cmdAddPre4_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre4.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 4
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost4.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost4.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost4.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost4.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost4.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPre4.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 4, post phase. The allowed types are read from cmdAddPre4.Tag.
    ''' </summary>
    Private Sub cmdAddPost4_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost4.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 4
        ordenLecturaSeleccionada = "post"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPre4.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre4.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre4.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre4.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre4.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPost4.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 5, pre phase. The allowed types are read from cmdAddPost5.Tag.
    ''' </summary>
    Private Sub cmdAddPre5_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre5.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 5
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost5.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost5.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost5.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost5.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPost5.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPre5.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Slot 5, post phase, the last slot handled here. The allowed types are read from
    ''' cmdAddPre5.Tag.
    ''' </summary>
    Private Sub cmdAddPost5_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost5.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 5
        ordenLecturaSeleccionada = "post"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPre5.Tag = "" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre5.Tag = "fosas" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre5.Tag = "total" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPre5.Tag = "cervical" Then
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        ElseIf cmdAddPre5.Tag = "lumbar" Then
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = False
        Else
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' Opens at the click point on cmdAddPost5.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

#End Region

End Class
