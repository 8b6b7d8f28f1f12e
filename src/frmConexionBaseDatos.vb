' Lets the user either create a new SQLite database file or point the application at an existing
' one, and stores the chosen path as an application setting. The combo box index drives
' everything: 0 means create and 1 means connect. It decides the button caption, which file dialog
' Browse opens and what Save does. Save stores the path and sets DialogResult to OK only after the
' file has been created or found, so a caller showing this form modally gets OK only for a path
' that passed those checks.
Imports System.IO

Public Class frmConexionBaseDatos

    Private Sub frmConexionBaseDatos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        groupConexion.Text = My.Resources.Recurso.Configurar_conexion_con_base_de_datos

        cboTipoConexion.Items.Add(My.Resources.Recurso.Crear_nueva_base_de_datos)
        cboTipoConexion.Items.Add(My.Resources.Recurso.Conectar_con_base_de_datos_existente)
        ' Setting the index here raises SelectedIndexChanged, so the button caption is already set
        ' when the form appears.
        cboTipoConexion.SelectedIndex = 0
        ' The last saved path is offered again; with no stored setting it falls back to
        ' database.sqlite beside the executable.
        txtPath.Text = GetSetting(Application.ProductName, "Config", "Path", Application.StartupPath & "\database.sqlite")

    End Sub

    Private Sub cboTipoConexion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoConexion.SelectedIndexChanged

        If cboTipoConexion.SelectedIndex = 0 Then
            cmdSave.Text = My.Resources.Recurso.Crear_base_de_datos
        Else
            cmdSave.Text = My.Resources.Recurso.Conectar_con_base_de_datos
        End If

    End Sub

    Private Sub cmdExaminar_Click(sender As Object, e As EventArgs) Handles cmdExaminar.Click

        If cboTipoConexion.SelectedIndex = 0 Then

            saveDialogSQLite.InitialDirectory = Application.StartupPath
            saveDialogSQLite.Title = My.Resources.Recurso.Crear_nueva_base_de_datos

            If saveDialogSQLite.ShowDialog() = Windows.Forms.DialogResult.OK Then

                txtPath.Text = saveDialogSQLite.FileName

            End If

        Else

            openDialogSQLite.InitialDirectory = Application.StartupPath
            openDialogSQLite.Title = My.Resources.Recurso.Conectar_con_base_de_datos

            If openDialogSQLite.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtPath.Text = openDialogSQLite.FileName
            End If

        End If

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        If cboTipoConexion.SelectedIndex = 0 Then

            Try

                Cursor = Cursors.WaitCursor

                ' Borramos la base de datos si existe el mismo nombre

                If File.Exists(txtPath.Text) Then
                    ' Create mode overwrites: an existing file at that path is removed before
                    ' creation. A failure here, for example a locked file, goes to the Catch with
                    ' nothing saved.
                    File.Delete(txtPath.Text)
                End If

                ' A False result shows the message and leaves the form open with the stored path
                ' unchanged.
                If Not createDataBaseSQLite(txtPath.Text) Then
                    Cursor = Cursors.Default
                    MsgBox(msgError, MsgBoxStyle.Exclamation)
                Else

                    Cursor = Cursors.Default

                    ' Guardamos las propiedades de la conexion

                    SaveSetting(Application.ProductName, "Config", "Path", txtPath.Text)

                    ' Resultado
                    Me.DialogResult = DialogResult.OK

                End If

            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

        Else

            ' Connect mode only checks that the file exists; its contents are not examined here.
            Cursor = Cursors.WaitCursor

            ' Comprobamos si existe la base de datos

            If Not File.Exists(txtPath.Text) Then
                Cursor = Cursors.Default
                MsgBox("Error: Database not exist", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Cursor = Cursors.Default

            ' Guardamos las propiedades de la conexion

            SaveSetting(Application.ProductName, "Config", "Path", txtPath.Text)

            ' Resultado
            Me.DialogResult = DialogResult.OK

        End If

    End Sub

    Private Sub openDialogSQLite_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles openDialogSQLite.FileOk

    End Sub

End Class
