' Manages the patient side of the form: creating, loading, editing and deleting patient rows in
' the SQLite Pacientes table, and listing each patient's clinical histories with flags for
' readings and treatments. abrirPaciente fills the fields and then calls abrirHistoriaClinica,
' which rebuilds lstDatos one row at a time through agregarHistoriaClinica. The form field
' idPaciente holds the current patient. cmdModificar and cmdEliminar refuse to act while it is 0,
' and limpiarCampos sets it back to 0. Load adjusts the application culture, reads the line-chart
' setting and applies the language, and FormClosing writes that setting back.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.SQLite
Imports System.Environment
Imports System.Management

Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one history row to lstDatos: Fecha as the text, then a treatment column, then a
    ''' readings column. ImageIndex is set from Bloqueado. The ID is stored in Tag as a string and
    ''' read back with Convert.ToInt32. The loop below returns early if a row with that ID is
    ''' already listed, so calling this twice for one history adds it once.
    ''' </summary>
    Private Sub agregarHistoriaClinica(ByVal ID As Integer, ByVal Fecha As String, ByVal dejarSeleccionado As Boolean, ByVal Bloqueado As Integer)

        For I As Integer = 0 To lstDatos.Items.Count - 1
            If Convert.ToInt32(lstDatos.Items.Item(I).Tag) = ID Then
                Exit Sub
            End If
        Next

        Dim lvi As New ListViewItem()
        Dim lvis1 As New ListViewItem.ListViewSubItem()
        lvi.Text = Fecha

        lvi.Tag = Convert.ToString(ID)

        ' A single connection serves all three queries of this row and is closed before the list
        ' is touched.
        Dim conn As New SQLiteConnection(stringConexionSQL)
        conn.Open()

        Dim SQL As New SQLiteCommand("SELECT Count(*) FROM Lecturas WHERE ID_HC = @id", conn)
        SQL.Parameters.AddWithValue("@id", ID)
        Dim count As Integer = SQL.ExecuteScalar()

        Dim SqlT As New SQLiteCommand("SELECT Count(*) FROM Tratamientos WHERE ID_HC = @id", conn)
        SqlT.Parameters.AddWithValue("@id", ID)
        Dim countT As Integer = SqlT.ExecuteScalar()

        ' The treatment column must be added before the readings column so the subitems line up
        ' with the list's columns.
        If countT = 0 Then
            lvi.SubItems.Add("No")
        Else

            ' ExecuteScalar returns the first column of the first matching row. If a history has
            ' several treatments, only that first ID_Tipo decides the label: 0 gives Ajustes, and
            ' any other value gives Listado.
            Dim SqlT2 As New SQLiteCommand("SELECT ID_Tipo FROM Tratamientos WHERE ID_HC = @id", conn)
            SqlT2.Parameters.AddWithValue("@id", ID)
            Dim idTipo As Integer = SqlT2.ExecuteScalar()

            If idTipo = 0 Then
                lvi.SubItems.Add(My.Resources.Recurso.Ajustes)
            Else
                lvi.SubItems.Add(My.Resources.Recurso.Listado)
            End If

        End If
        conn.Close()

        If count = 0 Then
            lvi.SubItems.Add("No")
        Else
            lvi.SubItems.Add("Si")
        End If

        ' The Bloqueado value indexes the list's image list directly, so 0 and 1 show different
        ' icons.
        lvi.ImageIndex = Bloqueado

        lstDatos.Items.Add(lvi)

        ' The new item is found again by its Tag and selected. Other selected items stay selected.
        If dejarSeleccionado = True Then

            For I As Integer = 0 To lstDatos.Items.Count - 1
                If Convert.ToInt32(lstDatos.Items.Item(I).Tag) = ID Then
                    lstDatos.Items(I).Selected = True
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets the form to "no patient": idPaciente becomes 0, the fields and history list are
    ''' emptied, and Modificar and Eliminar are disabled until a patient is opened or created.
    ''' </summary>
    Private Sub limpiarCampos()

        idPaciente = 0
        lblFechaSeleccionada.Text = ""
        lblPacienteSeleccionado.Text = ""
        txtNombre.Text = ""
        txtDireccion.Text = ""
        txtLocalidad.Text = ""
        txtProvincia.Text = ""
        txtDni.Text = ""
        txtMail.Text = ""
        txtTelefono.Text = ""
        txtObservaciones.Text = ""
        txtObservacionesPaciente.Text = ""
        cboSexo.SelectedIndex = 0
        ' The picker gets today at midnight.
        dtFechaNacimiento.Value = Now.Date

        ' Emptying lstDatos also empties the duplicate check in agregarHistoriaClinica.
        lstDatos.Items.Clear()

        cmdModificar.Enabled = False
        cmdEliminar.Enabled = False

    End Sub

    ''' <summary>
    ''' Clears the treatment editor. The type combo goes back to its first entry and is re-enabled.
    ''' The selected-date label and the patient observations box are cleared here too.
    ''' </summary>
    Private Sub limpiarTratamientos()

        'limpiar tratamiento
        cboTipoTratamiento.SelectedIndex = 0
        cboTipoTratamiento.Enabled = True

        lblFechaSeleccionada.Text = ""
        txtOCC.Text = ""
        txtC1.Text = ""
        txtC2.Text = ""
        txtC3.Text = ""
        txtC4.Text = ""
        txtC5.Text = ""
        txtC6.Text = ""
        txtC7.Text = ""
        txtD1.Text = ""
        txtD2.Text = ""
        txtD3.Text = ""
        txtD4.Text = ""
        txtD5.Text = ""
        txtD6.Text = ""
        txtD7.Text = ""
        txtD8.Text = ""
        txtD9.Text = ""
        txtD10.Text = ""
        txtD11.Text = ""
        txtD12.Text = ""
        txtL1.Text = ""
        txtL2.Text = ""
        txtL3.Text = ""
        txtL4.Text = ""
        txtL5.Text = ""
        txtLS.Text = ""
        txtLII.Text = ""
        txtLID.Text = ""
        txtObservacionesPaciente.Text = ""
        chkNoAsistio.Checked = False

    End Sub

    ''' <summary>
    ''' Loads one patient by ID into the edit fields and prepares the rest of the form. The
    ''' parameter shadows the form's idPaciente field, so the field is not changed here. If no row
    ''' matches, the fields keep their contents, but Modificar and Eliminar are still enabled.
    ''' </summary>
    Private Sub abrirPaciente(ByVal idPaciente As Integer)

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sql As String = "SELECT * FROM Pacientes WHERE ID = @id"

            Dim conn As New SQLiteConnection(stringConexionSQL)
            Dim da As New SQLiteDataAdapter(sql, conn)
            da.SelectCommand.Parameters.AddWithValue("@id", idPaciente)
            Dim dt As New DataTable
            da.Fill(dt)

            ' Only the first row is read. ID is the lookup key, so at most one row is expected.
            If dt.Rows.Count <> 0 Then
                txtNombre.Text = CStr(dt.Rows(0).Item("Nombre"))
                txtDireccion.Text = CStr(dt.Rows(0).Item("Direccion"))
                txtLocalidad.Text = CStr(dt.Rows(0).Item("Localidad"))
                txtProvincia.Text = CStr(dt.Rows(0).Item("Provincia"))
                txtDni.Text = CStr(dt.Rows(0).Item("Dni"))
                txtMail.Text = CStr(dt.Rows(0).Item("Mail"))
                txtTelefono.Text = CStr(dt.Rows(0).Item("Telefono"))
                txtObservaciones.Text = CStr(dt.Rows(0).Item("Observaciones"))

                ' SelectedItem is matched against the combo's items, so a stored Sexo value that
                ' is not in the list leaves the selection unchanged.
                cboSexo.SelectedItem = dt.Rows(0).Item("Sexo")
                dtFechaNacimiento.Value = dt.Rows(0).Item("Nacimiento")

                lblPacienteSeleccionado.Text = String.Format("{0} - {1} - {2}", dt.Rows(0).Item("Nombre"), dt.Rows(0).Item("Direccion"), dt.Rows(0).Item("Localidad"))

                ' The history list is rebuilt first. The reading and treatment editors are then
                ' emptied so no data from the previous patient stays visible.
                abrirHistoriaClinica(idPaciente)

                'limpiar lectura
                limpiarLecturas(True, 0)

                'limpiar tratamiento
                limpiarTratamientos()

                ' Both sets of reading panels are hidden until a history is chosen again.
                panelLectura1.Visible = False
                panelLectura2.Visible = False
                panelLectura3.Visible = False
                panelLectura4.Visible = False
                panelLectura5.Visible = False
                panelLectura6.Visible = False

                panelLectura1_a.Visible = False
                panelLectura2_a.Visible = False
                panelLectura3_a.Visible = False
                panelLectura4_a.Visible = False
                panelLectura5_a.Visible = False
                panelLectura6_a.Visible = False

            End If

            cmdModificar.Enabled = True
            cmdEliminar.Enabled = True

            ' Every exit path puts the cursor back, including both error handlers below.
            Me.Cursor = Cursors.Default

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds lstDatos with every history of the patient. Rows are appended in the query's Fecha
    ''' DESC order, so the newest history is at the top. Nothing is selected afterwards, because
    ''' False is passed for dejarSeleccionado.
    ''' </summary>
    Private Sub abrirHistoriaClinica(ByVal idPaciente As Integer)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The list is cleared first so that agregarHistoriaClinica's duplicate check only
            ' compares rows from this load.
            lstDatos.Items.Clear()

            Dim sql As String = "SELECT * FROM Historias_Clinicas WHERE ID_Paciente = @id ORDER BY Fecha DESC"

            Dim conn As New SQLiteConnection(stringConexionSQL)
            Dim da As New SQLiteDataAdapter(sql, conn)
            da.SelectCommand.Parameters.AddWithValue("@id", idPaciente)
            Dim dt As New DataTable
            da.Fill(dt)

            For iND = 0 To dt.Rows.Count - 1
                agregarHistoriaClinica(dt.Rows(iND).Item("ID"), dt.Rows(iND).Item("Fecha"), False, dt.Rows(iND).Item("Bloqueado"))
            Next

            Me.Cursor = Cursors.Default

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' When saveOK is True, the user is asked to confirm closing, and answering No cancels the
    ''' close before the chart setting is saved.
    ''' </summary>
    Private Sub frmPacientes_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If saveOK = True Then
            If MsgBox(My.Resources.Recurso.No_se_han_guardado_lecturas_desea_continuar_de_todos_modos, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' The line-chart menu state is stored as "1" or "0" under the product's Config section,
        ' and Load reads it back with "0" as the default.
        If mnuGraficoLineas.Checked = True Then
            SaveSetting(Application.ProductName, "Config", "Grafico Lineas", "1")
        Else
            SaveSetting(Application.ProductName, "Config", "Grafico Lineas", "0")
        End If

        ' If the Inicio form is hidden, it is closed together with this one.
        If Inicio.Visible = False Then
            Inicio.Close()
        End If

    End Sub

    Private Sub frmPacientes_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The activation menu item is disabled only when both checks return True.
        If M_Registro.IsRegistrado() = True Then
            If M_Registro.IsFull() = True Then
                ActivarToolStripMenuItem.Enabled = False
            End If
        End If


        'esto es para que admita puntos al escribir los numeros: 
        Dim AppCulture As System.Globalization.CultureInfo = Application.CurrentCulture.Clone()
        ' The cloned culture becomes the application's current culture, so number parsing and
        ' formatting use it everywhere. For example, "1.234,5" is read as 1234.5.
        AppCulture.NumberFormat.NumberDecimalSeparator = ","
        AppCulture.NumberFormat.NumberGroupSeparator = "."
        Application.CurrentCulture = AppCulture

        ' If main() returns False, the application exits before the chart setting and language are
        ' applied.
        If main() = False Then
            Application.Exit()
            Exit Sub
        End If

        If GetSetting(Application.ProductName, "Config", "Grafico Lineas", "0") = "0" Then
            mnuGraficoLineas.Checked = False
        Else
            mnuGraficoLineas.Checked = True
        End If

        aplicarIdioma()
        ' Mono's ListView reports no selection until it has a handle, which a tab never shown
        ' does not create: the histories list gets its handle now.
        lstDatos.Handle.ToInt64()

        Try
            Me.Cursor = Cursors.WaitCursor

            'seleccionar el primer item en el combo sexo:
            cboSexo.SelectedIndex = 0

            'seleccionar el primer item en el combo Tipo Tratamiento:
            cboTipoTratamiento.SelectedIndex = 0

            ' Setting the birth date picker to today, when this changes its value, fires
            ' dtFechaNacimiento_ValueChanged, which then shows an age of 0.
            dtFechaNacimiento.Value = Now
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub mnuPuertoComunicaciones_Click(sender As System.Object, e As System.EventArgs) Handles mnuPuertoComunicaciones.Click

        ' Opens the port settings dialog modally. ToolStripMenuItem3 opens the same dialog.
        Dim frm As New frmPuertoCOM
        frm.ShowDialog()

    End Sub

    Private Sub mnuIdioma_Click(sender As System.Object, e As System.EventArgs) Handles mnuIdioma.Click

        ' Opens the language dialog modally. ToolStripMenuItem4 does the same.
        Dim frm As New frmIdioma
        frm.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Show, unlike ShowDialog, keeps this form usable while the import window is open.
        Dim frm As New frmImportarBaseDatos
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim frm As New frmPuertoCOM
        frm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim frm As New frmIdioma
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Inserts a new patient from the edit fields. The name must not be blank and a sex must be
    ''' chosen. The user confirms either a plain insert or, if the name already exists, a duplicate.
    ''' After the insert the new patient becomes current and the editors are reset.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click

        If Trim(txtNombre.Text) = "" Then
            MsgBox(My.Resources.Recurso.Debe_ingresar_al_menos_el_nombre_del_paciente, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboSexo.SelectedItem = "" Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_sexo, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            'si el paciente existe, se pregunta si de todos modos quiere guardar
            If existePaciente(txtNombre.Text, 0) = True Then
                ' The cursor is restored before each prompt so the question is not shown under a
                ' wait cursor.
                Me.Cursor = Cursors.Default
                If MsgBox(My.Resources.Recurso.El_paciente_ya_existe_desea_continuar_de_todos_modos, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                Me.Cursor = Cursors.Default
                If MsgBox(My.Resources.Recurso.Confirma_registrar_un_nuevo_paciente, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim sql As String = "INSERT INTO Pacientes(" & _
            "Nombre, Dni, Direccion, Localidad, Provincia, Telefono, Mail, Sexo, Observaciones, Nacimiento) " & _
            "VALUES(@Nombre, @Dni, @Direccion, @Localidad, @Provincia, @Telefono, @Mail, @Sexo, @Observaciones, @Nacimiento)"

            Using conn As New SQLiteConnection(stringConexionSQL)
                Dim cmd As New SQLiteCommand(sql, conn)
                cmd.Parameters.AddWithValue("@Nombre", txtNombre.Text)
                cmd.Parameters.AddWithValue("@Dni", txtDni.Text)
                cmd.Parameters.AddWithValue("@Direccion", txtDireccion.Text)
                cmd.Parameters.AddWithValue("@Localidad", txtLocalidad.Text)
                cmd.Parameters.AddWithValue("@Provincia", txtProvincia.Text)
                cmd.Parameters.AddWithValue("@Telefono", txtTelefono.Text)
                cmd.Parameters.AddWithValue("@Mail", txtMail.Text)
                cmd.Parameters.AddWithValue("@Sexo", Convert.ToString(cboSexo.SelectedItem))
                cmd.Parameters.AddWithValue("@Observaciones", txtObservaciones.Text)
                ' The birth date is stored as "yyyy-MM-dd HH:mm:ss" text, so ordering the strings
                ' gives the same order as the dates.
                cmd.Parameters.AddWithValue("@Nacimiento", dtFechaNacimiento.Value.ToString("yyyy-MM-dd HH:mm:ss"))
                conn.Open()
                cmd.ExecuteNonQuery()
                conn.Close()
            End Using

            ' The form field is set from ultimoID("Pacientes") after the insert's connection is
            ' closed. Every later history, edit or delete acts on that ID.
            idPaciente = ultimoID("Pacientes")
            lblPacienteSeleccionado.Text = String.Format("{0} - {1} - {2}", txtNombre.Text, txtDireccion.Text, txtLocalidad.Text)

            abrirHistoriaClinica(idPaciente)
            limpiarLecturas(True, 0)
            limpiarTratamientos()

            panelLectura1.Visible = False
            panelLectura2.Visible = False
            panelLectura3.Visible = False
            panelLectura4.Visible = False
            panelLectura5.Visible = False
            panelLectura6.Visible = False

            cmdModificar.Enabled = True
            cmdEliminar.Enabled = True
            Me.Cursor = Cursors.Default

            MsgBox(My.Resources.Recurso.Paciente_registrado_correctamente, MsgBoxStyle.Information)

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQLite: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Computes the whole years between the birth date and today and shows them in txtEdad. A year
    ''' is subtracted when this year's birthday has not come yet. Example: birth month 5 day 20,
    ''' today month 5 day 10, years 30 apart: the months match and 10 &lt; 20, so the age is 29. On
    ''' day 20 or later it would be 30.
    ''' </summary>
    Private Sub dtFechaNacimiento_ValueChanged(sender As Object, e As System.EventArgs) Handles dtFechaNacimiento.ValueChanged

        Dim fecha As Date
        Dim hoy As Date

        Dim diaN, mesN, anioN As Integer
        Dim diaA, mesA, anioA As Integer

        fecha = dtFechaNacimiento.Value
        hoy = Now

        diaN = fecha.Day
        mesN = fecha.Month
        anioN = fecha.Year

        diaA = hoy.Day
        mesA = hoy.Month
        anioA = hoy.Year
        Dim edad As Integer

        'calculamos los años
        If mesA < mesN Then
            edad = anioA - anioN - 1
        ElseIf mesA = mesN Then
            If diaA < diaN Then
                edad = anioA - anioN - 1
            ElseIf diaA = diaN Then
                'si es su cumpleaños
                edad = anioA - anioN
            Else
                edad = anioA - anioN
            End If
        Else
            edad = anioA - anioN
        End If

        ' A birth date in the future would give a negative age, so it is shown as 0.
        If edad < 0 Then edad = 0

        txtEdad.Text = edad

    End Sub

    ''' <summary>
    ''' Updates the current patient with the edit fields. The same checks as cmdNuevo apply, but
    ''' confirmation is asked before the duplicate-name check. existePaciente gets idPaciente, so
    ''' the patient's own row can be told apart from others with the same name.
    ''' </summary>
    Private Sub cmdModificar_Click(sender As System.Object, e As System.EventArgs) Handles cmdModificar.Click

        If idPaciente = 0 Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_un_paciente_para_modificar, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Trim(txtNombre.Text) = "" Then
            MsgBox(My.Resources.Recurso.Debe_ingresar_al_menos_el_nombre_del_paciente, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboSexo.SelectedItem = "" Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_el_sexo, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox(My.Resources.Recurso.Confirma_modificar_los_datos_del_paciente_seleccionado, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            'si el paciente existe, se pregunta si de todos modos quiere guardar
            If existePaciente(txtNombre.Text, idPaciente) = True Then
                Me.Cursor = Cursors.Default
                If MsgBox(My.Resources.Recurso.El_paciente_ya_existe_desea_continuar_de_todos_modos, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim sql As String = "UPDATE Pacientes SET " & _
            "Nombre = @Nombre, Dni = @Dni, Direccion = @Direccion, Localidad = @Localidad, Provincia = @Provincia, Telefono = @Telefono, Mail = @Mail, Sexo = @Sexo, Observaciones = @Observaciones, Nacimiento = @Nacimiento WHERE ID = @ID"

            Using conn As New SQLiteConnection(stringConexionSQL)
                Dim cmd As New SQLiteCommand(sql, conn)
                cmd.Parameters.AddWithValue("@Nombre", txtNombre.Text)
                cmd.Parameters.AddWithValue("@Dni", txtDni.Text)
                cmd.Parameters.AddWithValue("@Direccion", txtDireccion.Text)
                cmd.Parameters.AddWithValue("@Localidad", txtLocalidad.Text)
                cmd.Parameters.AddWithValue("@Provincia", txtProvincia.Text)
                cmd.Parameters.AddWithValue("@Telefono", txtTelefono.Text)
                cmd.Parameters.AddWithValue("@Mail", txtMail.Text)
                cmd.Parameters.AddWithValue("@Sexo", Convert.ToString(cboSexo.SelectedItem))
                cmd.Parameters.AddWithValue("@Observaciones", txtObservaciones.Text)
                cmd.Parameters.AddWithValue("@Nacimiento", dtFechaNacimiento.Value.ToString("yyyy-MM-dd HH:mm:ss"))
                ' WHERE ID = @ID limits the update to the current patient. If that ID no longer
                ' exists, nothing changes, and the success message is still shown.
                cmd.Parameters.AddWithValue("@ID", idPaciente)
                conn.Open()
                cmd.ExecuteNonQuery()
                conn.Close()
            End Using

            lblPacienteSeleccionado.Text = String.Format("{0} - {1} - {2}", txtNombre.Text, txtDireccion.Text, txtLocalidad.Text)

            Me.Cursor = Cursors.Default
            MsgBox(My.Resources.Recurso.Paciente_registrado_correctamente, MsgBoxStyle.Information)

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current patient together with its histories, readings and treatments. The four
    ''' statements run on one connection, each executed separately. Afterwards limpiarCampos sets
    ''' idPaciente to 0 and disables Modificar and Eliminar.
    ''' </summary>
    Private Sub cmdEliminar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminar.Click

        If idPaciente = 0 Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_un_paciente_para_modificar, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox(My.Resources.Recurso.Confirma_eliminar_el_paciente_seleccionado, vbCritical + vbYesNo + vbQuestion) = MsgBoxResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The patient row goes first. Readings and treatments are then found through the
            ' patient's Historias_Clinicas rows, which go last so the subqueries still match them.
            Dim sql As String = "DELETE FROM Pacientes WHERE ID = @id"
            Using conn As New SQLiteConnection(stringConexionSQL)
                Dim cmd As New SQLiteCommand(sql, conn)
                cmd.Parameters.AddWithValue("@id", idPaciente)
                conn.Open()
                cmd.ExecuteNonQuery()

                'tambien se borraran eventuales lecturas y tratamientos
                Dim cmdL As New SQLiteCommand("DELETE FROM Lecturas WHERE ID_HC IN (SELECT ID FROM Historias_Clinicas WHERE ID_Paciente = @id)", conn)
                cmdL.Parameters.AddWithValue("@id", idPaciente)
                cmdL.ExecuteNonQuery()

                Dim cmdT As New SQLiteCommand("DELETE FROM Tratamientos WHERE ID_HC IN (SELECT ID FROM Historias_Clinicas WHERE ID_Paciente = @id)", conn)
                cmdT.Parameters.AddWithValue("@id", idPaciente)
                cmdT.ExecuteNonQuery()

                Dim cmdH As New SQLiteCommand("DELETE FROM Historias_Clinicas WHERE ID_Paciente = @id", conn)
                cmdH.Parameters.AddWithValue("@id", idPaciente)
                cmdH.ExecuteNonQuery()
                conn.Close()

            End Using

            limpiarCampos()
            Me.Cursor = Cursors.Default
            MsgBox(My.Resources.Recurso.El_paciente_seleccionado_fue_eliminado, MsgBoxStyle.Information)

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQLite: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Repaints the whole form on every resize.
    ''' </summary>
    Private Sub frmPacientes_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub

End Class
