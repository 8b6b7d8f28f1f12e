Public Class frmRestBaseDatos

    Private DeltaT As Double
    Private Actualizando As Boolean
    Private origenbd As String

#Region "Manejadores de Evento"
    'Adicionales para buscar el origen de las base de datos

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtRuta.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub cmdImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click
        Dim db As String = rutaBaseDatos()
        ' A blank path closes the form without touching the local database.
        If Trim(txtRuta.Text) <> "" Then
            ' The chosen folder must hold a file named database.sqlite. The copy overwrites the
            ' current database, so one that fails leaves it as it was.
            Try
                My.Computer.FileSystem.CopyFile(txtRuta.Text + "\database.sqlite", db, True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        Me.Close()

    End Sub

#End Region

End Class
