' Patient picker dialog. It shows localized captions and fills the grid from the SQLite Pacientes
' table, filtered by the text box on every keystroke. Open stores the first selected row's ID in
' idPacienteSeleccionado and returns OK, and double-clicking a row does the same. Cancel returns
' No.
Imports System.Data.SQLite
Imports TD500v3.modFunctions

Partial Public Class frmPacientesAbrir

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Setting DialogResult closes the modal dialog, and callers receive No rather than Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.No

    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        ' An empty grid gets its own message before the selection check.
        If gridPacientes.Rows.Count = 0 Then
            MsgBox(My.Resources.Recurso.No_se_han_registrado_pacientes, MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        If gridPacientes.SelectedRows.Count = 0 Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_un_paciente_para_abrir, MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If

        ' Column 0 is the hidden ID column set up by the filter handler. The caller reads
        ' idPacienteSeleccionado once OK is returned.
        idPacienteSeleccionado = gridPacientes.SelectedRows(0).Cells(0).Value
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmPacientesAbrir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        groupFiltro.Text = My.Resources.Recurso.Filtro_de_busqueda
        lblNombre.Text = My.Resources.Recurso.Nombre
        groupPacientes.Text = My.Resources.Recurso.Pacientes_encontrados
        cmdOpen.Text = My.Resources.Recurso.Abrir
        cmdCancel.Text = My.Resources.Recurso.Salir

        ' Runs the query once with the box's initial text so the grid is filled before the user
        ' types anything.
        txtNombre_TextChanged(Nothing, Nothing)

    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged

        Dim sSQL As String
        Dim mConexion As SQLiteConnection
        Dim mAdapter As SQLiteDataAdapter
        Dim mTable As DataTable

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Numeric text is matched against Dni and any other text against Nombre, both as
            ' substring matches sorted by name. For example, "123" finds any Dni containing 123.
            If Not IsNumeric(txtNombre.Text) Then
                sSQL = "SELECT ID, Dni, Nombre, Sexo FROM Pacientes WHERE Nombre LIKE '%' || @filtro || '%' ORDER BY Nombre"
            Else
                sSQL = "SELECT ID, Dni, Nombre, Sexo FROM Pacientes WHERE Dni LIKE '%' || @filtro || '%' ORDER BY Nombre"
            End If
            mConexion = New SQLiteConnection(stringConexionSQL)
            mAdapter = New SQLiteDataAdapter(sSQL, mConexion)
            ' The typed text is bound as a parameter instead of being concatenated into the SQL.
            mAdapter.SelectCommand.Parameters.AddWithValue("@filtro", txtNombre.Text)
            mTable = New DataTable
            mAdapter.Fill(mTable)
            mAdapter.Dispose()
            mConexion.Dispose()
            gridPacientes.DataSource = mTable
            gridPacientes.Refresh()
            ' Column settings must follow the DataSource assignment because the grid builds its
            ' columns from the four selected fields, in that order.
            gridPacientes.Columns(0).Visible = False
            gridPacientes.Columns(1).HeaderText = My.Resources.Recurso.Dni
            gridPacientes.Columns(2).HeaderText = My.Resources.Recurso.Nombre
            gridPacientes.Columns(3).HeaderText = My.Resources.Recurso.Sexo
            gridPacientes.Columns(1).Width = 80
            gridPacientes.Columns(2).Width = 230
            ' Open is disabled when the filter matches nothing.
            If mTable.Rows.Count = 0 Then
                cmdOpen.Enabled = False
            Else
                cmdOpen.Enabled = True
            End If
            Me.Cursor = Cursors.Default
        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub gridPacientes_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridPacientes.CellMouseDoubleClick

        ' A double-click goes through the same empty and selection checks as the Open button.
        cmdOpen_Click(Nothing, Nothing)

    End Sub

End Class
