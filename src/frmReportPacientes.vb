' Searches the SQLite Pacientes table and shows the matching patients in a grid. On load, the form
' takes its captions from the resource file. It also fills the locality and province combo boxes
' with the distinct stored values, each after a catch-all first entry. cmdOk_Click always filters
' on name and Dni and adds an equality filter for each combo box that is not at index 0, so index
' 0 means "no filter" in all three. The print button passes the bound result table to frmReportes.
Imports System.Data.Common
Imports System.Data.SQLite

Public Class frmReportPacientes

    Private Sub frmReportPacientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        groupFiltro.Text = My.Resources.Recurso.Filtro_de_busqueda
        lblNombre.Text = My.Resources.Recurso.Nombre
        lblDni.Text = My.Resources.Recurso.Dni
        lblSexo.Text = My.Resources.Recurso.Sexo
        lblLocalidad.Text = My.Resources.Recurso.Localidad
        lblProvincia.Text = My.Resources.Recurso.Provincia
        cmdOk.Text = My.Resources.Recurso.Abrir_Nuevo
        groupPacientes.Text = My.Resources.Recurso.Pacientes_encontrados

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Index 0 is the entry that cmdOk_Click treats as no Sexo filter.
            cboSexo.SelectedIndex = 0

            Dim un_Conexion As New SQLiteConnection(stringConexionSQL)
            ' The adapter opens and closes the connection itself during Fill.
            Dim un_dataAdapter As New SQLiteDataAdapter("SELECT DISTINCT Localidad FROM Pacientes ORDER BY Localidad", un_Conexion)
            Dim un_dataTable_aux As New DataTable
            un_dataAdapter.Fill(un_dataTable_aux)
            ' The catch-all entry is added before the query rows so that it sits at index 0.
            cboLocalidad.Items.Add("TODOS")

            For iNd = 0 To un_dataTable_aux.Rows.Count - 1
                cboLocalidad.Items.Add(un_dataTable_aux.Rows(iNd)("Localidad"))
            Next
            cboLocalidad.SelectedIndex = 0

            ' The same connection is reused for the second query.
            un_dataAdapter = New SQLiteDataAdapter("SELECT DISTINCT Provincia FROM Pacientes ORDER BY Provincia", un_Conexion)
            un_dataTable_aux = New DataTable
            un_dataAdapter.Fill(un_dataTable_aux)
            cboProvincia.Items.Add("TODAS")

            ' Provinces are listed in the order the query returns them, after "TODAS".
            For iNd = 0 To un_dataTable_aux.Rows.Count - 1
                cboProvincia.Items.Add(un_dataTable_aux.Rows(iNd)("Provincia"))
            Next
            cboProvincia.SelectedIndex = 0
            Me.Cursor = Cursors.Default

        Catch ex As SQLiteException
            ' Resets the cursor here because the reset at the end of the Try block is skipped when
            ' an exception is thrown.
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, vbExclamation)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbExclamation)

        End Try
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sql As String
            ' Name and Dni are always matched as substrings, so an empty textbox becomes "%%" and
            ' matches every row. For example, a Dni input of "12" becomes "%12%".
            sql = "SELECT Nombre, Dni, Sexo, Direccion, Localidad, Provincia, Telefono, Mail, Nacimiento FROM Pacientes WHERE Nombre LIKE @nombre AND Dni LIKE @dni "

            'buscar para el sexo
            If cboSexo.SelectedIndex <> 0 Then
                ' Each fragment ends with a space so that the next appended clause joins cleanly.
                sql += "AND Sexo = @sexo "
            End If

            'buscar para la localidad
            If cboLocalidad.SelectedIndex <> 0 Then
                sql += "AND Localidad = @localidad "
            End If

            'buscar para la provincia
            If cboProvincia.SelectedIndex <> 0 Then
                sql += "AND Provincia = @provincia "
            End If

            Dim un_Conexion As New SQLiteConnection(stringConexionSQL)
            Dim un_dataAdapter As New SQLiteDataAdapter(sql, un_Conexion)
            un_dataAdapter.SelectCommand.Parameters.AddWithValue("@nombre", "%" & txtNombre.Text & "%")
            un_dataAdapter.SelectCommand.Parameters.AddWithValue("@dni", "%" & txtDni.Text & "%")
            ' Parameters are added under the same conditions as their clauses, so each placeholder
            ' in sql gets a value; change both checks together.
            If cboSexo.SelectedIndex <> 0 Then
                un_dataAdapter.SelectCommand.Parameters.AddWithValue("@sexo", Convert.ToString(cboSexo.SelectedItem))
            End If
            If cboLocalidad.SelectedIndex <> 0 Then
                un_dataAdapter.SelectCommand.Parameters.AddWithValue("@localidad", Convert.ToString(cboLocalidad.SelectedItem))
            End If
            If cboProvincia.SelectedIndex <> 0 Then
                un_dataAdapter.SelectCommand.Parameters.AddWithValue("@provincia", Convert.ToString(cboProvincia.SelectedItem))
            End If
            Dim un_dataTable_aux As New DataTable
            un_dataAdapter.Fill(un_dataTable_aux)

            ' The grid's DataSource is this table, which toolPrint_Click later hands to the
            ' report.
            gridPacientes.DataSource = un_dataTable_aux
            gridPacientes.Refresh()
            Me.Cursor = Cursors.Default

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, vbExclamation)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbExclamation)

        End Try
    End Sub

    Private Sub toolPrint_Click(sender As Object, e As EventArgs) Handles toolPrint.Click
        Dim form As New frmReportes
        ' Passes whatever table is currently bound to the grid, which is the result of the most
        ' recent search.
        form.reportePacientes(gridPacientes.DataSource)
        form.Show()
    End Sub


End Class
