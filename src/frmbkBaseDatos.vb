Public Class frmbkBaseDatos

    Private DeltaT As Double
    Private Actualizando As Boolean

#Region "Manejadores de Evento"
    'Adicionales para buscar el destino de la base de datos

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtRuta.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub cmdImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click
        Dim db As String = rutaBaseDatos()
        ' Nothing is copied unless a folder is chosen and the local database exists; the form
        ' closes either way.
        If Trim(txtRuta.Text) <> "" AndAlso IO.File.Exists(db) Then
            ' A database.sqlite already in the folder, an earlier backup, is replaced.
            My.Computer.FileSystem.CopyFile(db, txtRuta.Text + "\database.sqlite", True)
        End If
        Me.Close()
    End Sub

#End Region

End Class
