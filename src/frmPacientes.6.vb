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
    ''' Deletes the treatments of the selected history. When the history has nothing else to keep,
    ''' it also deletes the history row and its list entry.
    ''' </summary>
    Private Sub cmdEliminarTratamiento_Click(sender As Object, e As EventArgs) Handles cmdEliminarTratamiento.Click

        ' With an empty list or no selection there is nothing to delete, and SelectedItems(0)
        ' below would fail.
        If lstDatos.Items.Count = 0 Then Exit Sub
        If lstDatos.SelectedItems.Count = 0 Then Exit Sub

        ' Image index 1 marks a closed history. Its treatments are refused here with a message.
        If lstDatos.SelectedItems(0).ImageIndex = 1 Then
            MsgBox(Recurso.Historia_clinica_cerrada, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The delete cannot be undone, so answering No leaves the database untouched.
        If MsgBox(Recurso.Confirma_eliminar_definitivamente_el_tratamiento, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try

            ' Each Catch branch sets the cursor back, because there is no Finally block to do it.
            Me.Cursor = Cursors.WaitCursor

            Dim sSQLCommand As String
            ' The row Tag goes through Convert.ToInt32 before it is formatted in, so only an
            ' integer reaches the SQL text. A Tag that is not numeric throws, and the general
            ' Catch reports it.
            sSQLCommand = String.Format("DELETE FROM Tratamientos WHERE ID_HC = {0}", Convert.ToInt32(lstDatos.SelectedItems(0).Tag))
            Dim ConnectionString As New SQLiteConnection(stringConexionSQL)
            Dim cmd As SQLiteCommand = New SQLiteCommand(sSQLCommand, ConnectionString)

            ' Both deletes share this one open connection.
            ConnectionString.Open()
            cmd.ExecuteNonQuery()

            ' Treatment rows point at the history through ID_HC, so they are removed first. The
            ' history row goes only when column 2 of the row reads "No". Then no history is left
            ' without its treatments, or the other way round.
            If lstDatos.SelectedItems(0).SubItems(2).Text = "No" Then
                sSQLCommand = String.Format("DELETE FROM Historias_Clinicas WHERE ID = {0}", Convert.ToInt32(lstDatos.SelectedItems(0).Tag))
                cmd = New SQLiteCommand(sSQLCommand, ConnectionString)
                cmd.ExecuteNonQuery()
                ' The list entry is removed last, because SelectedItems(0) supplies the Tag and
                ' the column text used above.
                lstDatos.Items.RemoveAt(lstDatos.SelectedItems(0).Index)
            Else
                ' When the history is kept, only its row is updated on screen to show that
                ' treatments are gone.
                lstDatos.SelectedItems(0).SubItems(1).Text = "No"

            End If

            ConnectionString.Close()
            ' Clears the treatment display so it no longer shows rows that were just deleted.
            limpiarTratamientos()

            Me.Cursor = Cursors.Default
            MsgBox(Recurso.tratamientos_eliminados, MsgBoxStyle.Information)

        Catch ex As SQLiteException
            Me.Cursor = Cursors.Default
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Application.Exit ends the whole program, not only this form.
    ''' </summary>
    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click

        Application.Exit()

    End Sub

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click

        ' When saveOK is True the user is warned that readings are unsaved. Answering No cancels
        ' the open.
        If saveOK Then
            If MsgBox(Recurso.No_se_han_guardado_lecturas_desea_continuar_de_todos_modos, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        ' The "OnlyOpen" tag is handed to the dialog before it is shown. Using disposes the dialog
        ' once the chosen id has been read.
        Using frmAbrir As New frmPacientesAbrir With {.Tag = "OnlyOpen"}

            With frmAbrir
                If .ShowDialog() = DialogResult.OK Then
                    ' idPacienteSeleccionado is read only on OK. A cancelled dialog leaves the
                    ' current patient loaded.
                    idPaciente = idPacienteSeleccionado
                    abrirPaciente(idPaciente)
                End If
            End With

        End Using

    End Sub

    Private Sub mnuImportDataBase_Click(sender As Object, e As EventArgs) Handles mnuImportDataBase.Click

        ' Shown modeless, so this screen stays usable while the import form is open.
        Dim frm = New frmImportarBaseDatos
        frm.Show()

    End Sub

    Private Sub mnuProfesional_Click(sender As Object, e As EventArgs) Handles mnuProfesional.Click
        Dim frm As New frmProfesional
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
        saveOK = False
        mnuLimpiarCampos_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Dim frm As New frmConexionBaseDatos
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
        MsgBox(Application.ProductName & " " & Application.ProductVersion & vbCrLf & "Scanner " & versionScanner, MsgBoxStyle.Information, CompilacionToolStripMenuItem.Text)
    End Sub

    Private Sub ActivarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarToolStripMenuItem.Click
        Dim frm As New registro
        frm.ShowDialog()
    End Sub

    Private Sub InstalarCystalReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InstalarCystalReportsToolStripMenuItem.Click
        instalarcystalr()
    End Sub

    ''' <summary>
    ''' The driver forms set msgError to the installer's first message and return OK.
    ''' </summary>
    Private Sub mnuInstalarDriver_Click(sender As Object, e As EventArgs) Handles mnuInstalarDriver.Click
        If MsgBox(Recurso.Confirma_instalar_los_controladores_del_dispositivo, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        msgError = ""
        Dim frm As Form = If(Environment.Is64BitOperatingSystem, CType(New frmDriverScanner64, Form), New frmDriverScanner32)
        If frm.ShowDialog() = DialogResult.OK Then
            MsgBox(If(msgError <> "", msgError, Recurso.Instalacion_finalizada), MsgBoxStyle.Information)
        Else
            MsgBox(Recurso.Error_al_instalar_controlador, MsgBoxStyle.Exclamation)
        End If
    End Sub


#End Region

#Region " Menú Configurar"

    Private Sub mnuConfigurarPuerto_Click(sender As Object, e As EventArgs) Handles mnuConfigurarPuerto.Click

        ' Shown modally, so nothing here runs until the port settings form is closed.
        Dim frm = New frmPuertoCOM
        frm.ShowDialog()

    End Sub

#End Region

#Region "Control de Medicion PRE"

    ''' <summary>
    ''' Opens the scan menu for the pre reading of pair 1. The other nine handlers repeat this
    ''' pattern with their own pair number and side. Each one limits the menu using the Tag of the
    ''' other button in its pair, so a pre and post reading always share one scan type.
    ''' </summary>
    Private Sub cmdAddPre1_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre1.MouseClick

        ' A right click leaves the menu closed and the selection unchanged.
        If e.Button = MouseButtons.Right Then Exit Sub

        numLecturaSeleccionada = 1
        ordenLecturaSeleccionada = "pre"

        'determinamos si se activan o no las opciones del menu
        If cmdAddPost1.Tag = "" Then
            ' An empty partner Tag means that side has no reading yet, so all four scan types are
            ' offered. The Tag is an Object, and in VB an unset Tag of Nothing also compares equal
            ' to "", so it lands here too.
            mnuEscaneoCervical.Enabled = True
            mnuEscaneoFosas.Enabled = True
            mnuEscaneoLumbar.Enabled = True
            mnuEscaneoTotal.Enabled = True
        ElseIf cmdAddPost1.Tag = "fosas" Then
            ' The partner was scanned as "fosas", so only that type stays enabled.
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
            ' Any other Tag value matches no scan type, so every option is disabled. The menu
            ' still opens, but nothing can be picked.
            mnuEscaneoCervical.Enabled = False
            mnuEscaneoFosas.Enabled = False
            mnuEscaneoLumbar.Enabled = False
            mnuEscaneoTotal.Enabled = False
        End If

        ' The location is relative to the clicked button, so the menu opens where the mouse was
        ' pressed.
        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Post side of pair 1. The Tag read here is the pre button's.
    ''' </summary>
    Private Sub cmdAddPost1_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost1.MouseClick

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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Pre side of pair 2. It is limited by cmdAddPost2.Tag.
    ''' </summary>
    Private Sub cmdAddPre2_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre2.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Post side of pair 2. It is limited by cmdAddPre2.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Pre side of pair 3. It is limited by cmdAddPost3.Tag.
    ''' </summary>
    Private Sub cmdAddPre3_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre3.MouseClick

        If e.Button = MouseButtons.Right Then Exit Sub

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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Post side of pair 3. It is limited by cmdAddPre3.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Pre side of pair 4. It is limited by cmdAddPost4.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Post side of pair 4. It is limited by cmdAddPre4.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Pre side of pair 5. It is limited by cmdAddPost5.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Post side of pair 5. It is limited by cmdAddPre5.Tag.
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

        mnuEscaneos.Show(sender, e.Location)

    End Sub

#End Region

End Class
