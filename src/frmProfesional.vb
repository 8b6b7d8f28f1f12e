' Edits the one professional's details kept in the Profesionales SQLite table. On load, the form
' localizes its captions and fills the text boxes from the first row the table returns. The save
' button counts the rows, then inserts a first record or updates the existing ones. Both
' statements take their values from the text boxes through AgregarParametros, so its parameter
' names must match the placeholders in either SQL string.
Imports System.Data.SQLite

Public Class frmProfesional
    Private Sub frmProfesional_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblNombre.Text = My.Resources.Recurso.Nombre
        lblDireccion.Text = My.Resources.Recurso.Direccion
        lblLocalidad.Text = My.Resources.Recurso.Localidad
        lblProvincia.Text = My.Resources.Recurso.Provincia
        lblTelefono.Text = My.Resources.Recurso.Telefono
        lblMail.Text = My.Resources.Recurso.Email
        cmdNuevo.Text = My.Resources.Recurso.Guardar

        Try
            Cursor = Cursors.WaitCursor
            ' No explicit Open is needed, because the adapter's Fill opens a closed connection and
            ' closes it again afterwards.
            Dim oConn As New SQLiteConnection(stringConexionSQL)
            Dim oDad As New SQLiteDataAdapter("SELECT * FROM Profesionales", oConn)
            Dim dt As New DataTable
            oDad.Fill(dt)
            ' Rows.Count serves as a Boolean, so any nonzero count loads row 0 and an empty table
            ' leaves the boxes blank; a NULL column fails the string conversion and lands in the
            ' Catch.
            If dt.Rows.Count Then
                txtNombre.Text = dt.Rows(0)("Nombre")
                txtDireccion.Text = dt.Rows(0)("Direccion")
                txtLocalidad.Text = dt.Rows(0)("Localidad")
                txtProvincia.Text = dt.Rows(0)("Provincia")
                txtTelefono.Text = dt.Rows(0)("Telefono")
                txtMail.Text = dt.Rows(0)("Mail")
                txtMatricula.Text = dt.Rows(0)("Matricula")
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the current text box contents to the placeholders that the INSERT and UPDATE
    ''' statements share; each command must get these before it executes.
    ''' </summary>
    Private Sub AgregarParametros(cmd As SQLiteCommand)
        cmd.Parameters.AddWithValue("@Nombre", txtNombre.Text)
        cmd.Parameters.AddWithValue("@Direccion", txtDireccion.Text)
        cmd.Parameters.AddWithValue("@Localidad", txtLocalidad.Text)
        cmd.Parameters.AddWithValue("@Provincia", txtProvincia.Text)
        cmd.Parameters.AddWithValue("@Telefono", txtTelefono.Text)
        cmd.Parameters.AddWithValue("@Mail", txtMail.Text)
        cmd.Parameters.AddWithValue("@Matricula", txtMatricula.Text)
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim oConn As SQLiteConnection = Nothing
        Try
            Cursor = Cursors.WaitCursor
            Dim sSQL As String
            oConn = New SQLiteConnection(stringConexionSQL)
            Dim oCmd As New SQLiteCommand("SELECT Count(*) FROM Profesionales", oConn)
            oConn.Open()
            ' The count picks the statement: 0 rows leads to INSERT and the registration message,
            ' while 1 row leads to UPDATE.
            Dim i As Integer = oCmd.ExecuteScalar
            If i = 0 Then
                sSQL = "INSERT INTO Profesionales(Nombre, Direccion, Localidad, Provincia, Telefono, Mail, Matricula) VALUES(@Nombre, @Direccion, @Localidad, @Provincia, @Telefono, @Mail, @Matricula)"
                Dim dCmd As New SQLiteCommand(sSQL, oConn)
                AgregarParametros(dCmd)
                dCmd.ExecuteNonQuery()
                oConn.Close()
                Cursor = Cursors.Default
                MsgBox(My.Resources.Recurso.El_profesional_fue_registrado, MsgBoxStyle.Information)
            Else
                ' The only filter is ID <> 0, so every row with a nonzero ID receives the same
                ' values.
                sSQL = "UPDATE Profesionales SET Nombre = @Nombre, Direccion = @Direccion, Localidad = @Localidad, Provincia = @Provincia, Telefono = @Telefono, Mail = @Mail, Matricula = @Matricula WHERE ID <> 0"
                Dim dCmd As New SQLiteCommand(sSQL, oConn)
                AgregarParametros(dCmd)
                dCmd.ExecuteNonQuery()
                oConn.Close()
                Cursor = Cursors.Default
                MsgBox(My.Resources.Recurso.El_profesional_fue_modificado, MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' oConn is still Nothing if the failure came before the connection was created.
            If oConn IsNot Nothing Then oConn.Close()
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
