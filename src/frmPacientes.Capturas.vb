' Event handlers that fill, clear and enlarge the twelve reading slots on the patient form. These
' slots are six numbered pairs, each with a "pre" and a "post" reading, and slot index = (pair −
' 1) * 2, plus 1 for "post". A lumbar scan is captured in a modal dialog, its values are loaded
' for that slot index and drawn into the pair's picture box. The matching cmdAdd button's Tag
' records the reading type, and the clear and preview handlers later read that Tag back. Clearing
' resets the box, time label and Tag and calls limpiarLecturas with the same slot index, setting
' saveOK each time.
Imports System.Drawing.StringFormat
Imports System.Media
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SQLite
Imports System.Drawing
Imports CrystalDecisions.ReportSource

Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the capture dialog for a lumbar reading in the slot picked earlier through
    ''' numLecturaSeleccionada and ordenLecturaSeleccionada. On OK it draws the result into that
    ''' slot's picture box. tipoLecturaSeleccionada is set first because it is written into the slot
    ''' button's Tag after capture.
    ''' </summary>
    Private Sub mnuEscaneoLumbar_Click(sender As Object, e As EventArgs) Handles mnuEscaneoLumbar.Click
        tipoLecturaSeleccionada = "lumbar"
        Dim frm As New frmLecturas
        With frm
            ' The dialog receives the same pair number and pre/post order, so it works on the slot
            ' this form will fill afterwards.
            .numLecturaSeleccionada = numLecturaSeleccionada
            .ordenLecturaSeleccionada = ordenLecturaSeleccionada
            .Tag = "lumbar"
            ' The lines checkbox is cleared before tildarLineas is called, so that call always
            ' sees the unchecked state.
            .chkLineas.Checked = False
            .tildarLineas()
            .Text = My.Resources.Recurso.Escaneo_lumnar
        End With
        ' Nothing on this form changes unless the dialog returns OK. The dialog is still disposed
        ' at the end on every path, since a form shown with ShowDialog is not disposed when it
        ' closes.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim lectura As Integer
            ' Maps pair and order to the slot index (pair − 1) * 2 + (0 for "pre", 1 otherwise).
            ' For example, pair 4 "post" gives 3 * 2 + 1 = 7. Any order other than exactly "pre"
            ' counts as post. A pair outside 1 to 6 leaves lectura at its default of 0.
            If numLecturaSeleccionada = 1 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 0
                Else
                    lectura = 1
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 2
                Else
                    lectura = 3
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 4
                Else
                    lectura = 5
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 6
                Else
                    lectura = 7
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 8
                Else
                    lectura = 9
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lectura = 10
                Else
                    lectura = 11
                End If

            End If

            ' Loads the slot's values before drawing. The two drawing calls below read the
            ' ...Obtenido fields.
            cargarObtenidos(lectura)
            Dim imagenGrafico As Image
            ' The View menu's line option chooses the chart style. The bar version takes one
            ' difference value per level, from S1 up to T12. The line version takes a left/right
            ' pair (_I/_D) per level in the same bottom-to-top order.
            If mnuGraficoLineas.Checked = False Then
                imagenGrafico = dibujarLecturasLumbar(difS1Obtenido, difL5Obtenido, difL4Obtenido, difL3Obtenido, difL2Obtenido, difL1Obtenido, difT12Obtenido, False)
            Else
                imagenGrafico = dibujarLecturasLumbarLineas(S1_I_Obtenido, S1_D_Obtenido, L5_I_Obtenido, L5_D_Obtenido, L4_I_Obtenido, L4_D_Obtenido, L3_I_Obtenido, L3_D_Obtenido, L2_I_Obtenido, L2_D_Obtenido, L1_I_Obtenido, L1_D_Obtenido, T12_I_Obtenido, T12_D_Obtenido, False)
            End If

            ' Puts the image in the box of the chosen pair and order and stamps the capture time.
            ' It copies the reading type into the cmdAdd button's Tag, where the preview and clear
            ' handlers look it up. The same "pre" test as above picks the side, so the image lands
            ' in the slot whose index was loaded.
            If numLecturaSeleccionada = 1 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre1.Text = Now.ToShortTimeString
                    picPre1.Image = imagenGrafico
                    cmdAddPre1.Tag = tipoLecturaSeleccionada

                Else
                    lblHoraPost1.Text = Now.ToShortTimeString
                    picPost1.Image = imagenGrafico
                    cmdAddPost1.Tag = tipoLecturaSeleccionada
                End If

            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre2.Text = Now.ToShortTimeString
                    picPre2.Image = imagenGrafico
                    cmdAddPre2.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost2.Text = Now.ToShortTimeString
                    picPost2.Image = imagenGrafico
                    cmdAddPost2.Tag = tipoLecturaSeleccionada

                End If

            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre3.Text = Now.ToShortTimeString
                    picPre3.Image = imagenGrafico
                    cmdAddPre3.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost3.Text = Now.ToShortTimeString
                    picPost3.Image = imagenGrafico
                    cmdAddPost3.Tag = tipoLecturaSeleccionada

                End If

            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre4.Text = Now.ToShortTimeString
                    picPre4.Image = imagenGrafico
                    cmdAddPre4.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost4.Text = Now.ToShortTimeString
                    picPost4.Image = imagenGrafico
                    cmdAddPost4.Tag = tipoLecturaSeleccionada

                End If

            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre5.Text = Now.ToShortTimeString
                    picPre5.Image = imagenGrafico
                    cmdAddPre5.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost5.Text = Now.ToShortTimeString
                    picPost5.Image = imagenGrafico
                    cmdAddPost5.Tag = tipoLecturaSeleccionada

                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre6.Text = Now.ToShortTimeString
                    picPre6.Image = imagenGrafico
                    cmdAddPre6.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost6.Text = Now.ToShortTimeString
                    picPost6.Image = imagenGrafico
                    cmdAddPost6.Tag = tipoLecturaSeleccionada

                End If

            End If

        End If

        ' Reached whether or not the dialog returned OK, so the dialog is always released.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The cmdQuit handlers below all follow the same pattern for their own slot. Any answer other
    ''' than No goes ahead. saveOK is set to True before clearing, and the time label, image and
    ''' type Tag are emptied. limpiarLecturas then gets the slot index (pair − 1) * 2 + 0 for pre,
    ''' +1 for post; here pair 1 pre gives 0.
    ''' </summary>
    Private Sub cmdQuitPre1_Click(sender As Object, e As EventArgs) Handles cmdQuitPre1.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre1.Text = ""
        picPre1.Image = Nothing
        cmdAddPre1.Tag = ""
        limpiarLecturas(False, 0)
    End Sub
    Private Sub cmdQuitPre2_Click(sender As Object, e As EventArgs) Handles cmdQuitPre2.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre2.Text = ""
        picPre2.Image = Nothing
        cmdAddPre2.Tag = ""
        ' Pair 2 pre is slot (2 − 1) * 2 = 2.
        limpiarLecturas(False, 2)
    End Sub

    Private Sub cmdQuitPre3_Click(sender As Object, e As EventArgs) Handles cmdQuitPre3.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre3.Text = ""
        picPre3.Image = Nothing
        cmdAddPre3.Tag = ""
        ' Pair 3 pre is slot 4.
        limpiarLecturas(False, 4)
    End Sub
    Private Sub cmdQuitPre4_Click(sender As Object, e As EventArgs) Handles cmdQuitPre4.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre4.Text = ""
        picPre4.Image = Nothing
        cmdAddPre4.Tag = ""
        ' Pair 4 pre is slot 6.
        limpiarLecturas(False, 6)
    End Sub
    Private Sub cmdQuitPre5_Click(sender As Object, e As EventArgs) Handles cmdQuitPre5.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre5.Text = ""
        picPre5.Image = Nothing
        cmdAddPre5.Tag = ""
        ' Pair 5 pre is slot 8.
        limpiarLecturas(False, 8)
    End Sub
    Private Sub cmdQuitPre6_Click(sender As Object, e As EventArgs) Handles cmdQuitPre6.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPre6.Text = ""
        picPre6.Image = Nothing
        cmdAddPre6.Tag = ""
        ' Pair 6 pre is slot 10, the highest "pre" index.
        limpiarLecturas(False, 10)
    End Sub

    ''' <summary>
    ''' Post handlers use the odd index of the pair: (pair − 1) * 2 + 1.
    ''' </summary>
    Private Sub cmdQuitPost1_Click(sender As Object, e As EventArgs) Handles cmdQuitPost1.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost1.Text = ""
        picPost1.Image = Nothing
        cmdAddPost1.Tag = ""
        ' Pair 1 post is slot 1.
        limpiarLecturas(False, 1)
    End Sub

    Private Sub cmdQuitPost2_Click(sender As Object, e As EventArgs) Handles cmdQuitPost2.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost2.Text = ""
        picPost2.Image = Nothing
        cmdAddPost2.Tag = ""
        ' Pair 2 post is slot 3.
        limpiarLecturas(False, 3)
    End Sub
    Private Sub cmdQuitPost3_Click(sender As Object, e As EventArgs) Handles cmdQuitPost3.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost3.Text = ""
        picPost3.Image = Nothing
        cmdAddPost3.Tag = ""
        ' Pair 3 post is slot 5.
        limpiarLecturas(False, 5)
    End Sub

    Private Sub cmdQuitPost4_Click(sender As Object, e As EventArgs) Handles cmdQuitPost4.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost4.Text = ""
        picPost4.Image = Nothing
        cmdAddPost4.Tag = ""
        ' Pair 4 post is slot 7.
        limpiarLecturas(False, 7)
    End Sub
    Private Sub cmdQuitPost5_Click(sender As Object, e As EventArgs) Handles cmdQuitPost5.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost5.Text = ""
        picPost5.Image = Nothing
        cmdAddPost5.Tag = ""
        ' Pair 5 post is slot 9.
        limpiarLecturas(False, 9)
    End Sub
    Private Sub cmdQuitPost6_Click(sender As Object, e As EventArgs) Handles cmdQuitPost6.Click
        If MsgBox(My.Resources.Recurso.Confirma_eliminar_la_lectura_seleccionada, vbYesNo + MsgBoxStyle.Critical + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If
        saveOK = True
        lblHoraPost6.Text = ""
        picPost6.Image = Nothing
        cmdAddPost6.Tag = ""
        ' Pair 6 post is slot 11, the last of the twelve slots.
        limpiarLecturas(False, 11)
    End Sub

    ''' <summary>
    ''' The X on a pair's panel (lblCloseNN closes pair NN) empties the pair's two slots and hides
    ''' the panel and its copy on the affections page.
    ''' </summary>
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose01.Click, lblClose02.Click, lblClose03.Click, lblClose04.Click, lblClose05.Click, lblClose06.Click
        ' The pair number comes from the last two characters of the label's name. For example,
        ' "lblClose03" gives 3, so every label handled here must end in a two-digit pair number.
        Dim par As Integer = CInt(Strings.Right(CType(sender, Label).Name, 2))
        saveOK = True
        ' Clears both slots of the pair: for pair 3, indexes 3 * 2 − 2 = 4 (pre) and 3 * 2 − 1 = 5
        ' (post). Unlike the single-slot handlers, this asks for no confirmation.
        limpiarLecturas(False, par * 2 - 2)
        limpiarLecturas(False, par * 2 - 1)
        ' The panel names are built from the unpadded integer, such as "panelLectura3" and
        ' "panelLectura3_a". Controls with exactly those names must sit directly in panelLecturas
        ' and FlowLayoutPanel1, or the lookup returns Nothing and setting Visible fails.
        panelLecturas.Controls("panelLectura" & par).Visible = False
        FlowLayoutPanel1.Controls("panelLectura" & par & "_a").Visible = False
    End Sub

    ''' <summary>
    ''' The patient report form is opened modeless, so the patient form stays usable while it is
    ''' open.
    ''' </summary>
    Private Sub mnuReportePacientes_Click(sender As Object, e As EventArgs) Handles mnuReportePacientes.Click
        Dim frmReport As New frmReportPacientes
        frmReport.Show()
    End Sub

    ''' <summary>
    ''' The language picker is modal, so this handler waits until it is closed.
    ''' </summary>
    Private Sub mnuElegirIdioma_Click(sender As Object, e As EventArgs) Handles mnuElegirIdioma.Click
        Dim frmIdioma As New frmIdioma
        frmIdioma.ShowDialog()
    End Sub


    ''' <summary>
    ''' Clicking a filled slot opens a modeless enlarged view of the whole pair, pre and post
    ''' together. An empty box does nothing.
    ''' </summary>
    Private Sub picPre1_Click(sender As Object, e As EventArgs) Handles picPre1.Click
        If picPre1.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            ' For the "fosas" reading type, the viewer's lines checkbox is disabled, so that type
            ' can only be shown in the plain form.
            If cmdAddPre1.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPre1.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            ' The checkbox starts from this slot's own checkLineas flag, and visualizarGrafico
            ' receives the same flag. This is the only difference between the pre and post click
            ' handlers of a pair.
            .chkLineas.Checked = checkLineas_Pre1
            ' Each side of the pair is drawn four ways from its slot index and type Tag. The third
            ' argument is 0 for the plain boxes and 1 for the _Lineas boxes, and True as a fourth
            ' argument fills the _Fondo_Blanco boxes. Here the indexes are 0 (pre) and 1 (post).
            .picPre1.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 1)

            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 0, True)

            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 1, True)
            .visualizarGrafico(checkLineas_Pre1)
            ' The times are copied from this form's labels, so an empty post slot shows an empty
            ' time.
            .lblHoraPre1.Text = lblHoraPre1.Text
            .lblHoraPost1.Text = lblHoraPost1.Text
            .Show()
        End With
    End Sub


    ''' <summary>
    ''' Same view as clicking the pre box. It only differs in starting from the post slot's
    ''' checkLineas flag.
    ''' </summary>
    Private Sub picPost1_Click(sender As Object, e As EventArgs) Handles picPost1.Click
        If picPost1.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            ' The "fosas" check uses the post slot's Tag here. The pre slot of the same pair may
            ' hold another type.
            If cmdAddPost1.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPost1.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            .chkLineas.Checked = checkLineas_Post1
            ' Both slots of pair 1, indexes 0 and 1, are redrawn even though the click came from
            ' the post box.
            .picPre1.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 1)

            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 0, True)
            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(0, cmdAddPre1.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(1, cmdAddPost1.Tag, 1, True)
            .visualizarGrafico(checkLineas_Post1)
            .lblHoraPre1.Text = lblHoraPre1.Text
            .lblHoraPost1.Text = lblHoraPost1.Text
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Pair 2 uses slot indexes 2 and 3. The viewer still receives them in its picPre1/picPost1
    ''' boxes, which hold whichever pair is opened.
    ''' </summary>
    Private Sub picPre2_Click(sender As Object, e As EventArgs) Handles picPre2.Click
        If picPre2.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            If cmdAddPre2.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPre2.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            .chkLineas.Checked = checkLineas_Pre2
            ' The preview images come from (2 − 1) * 2 = 2 for pre and 3 for post.
            .picPre1.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 1)
            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 0, True)
            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 1, True)
            .visualizarGrafico(checkLineas_Pre2)
            ' Pair 2's times go into the viewer's pair-1 labels, its only pair of time labels.
            .lblHoraPre1.Text = lblHoraPre2.Text
            .lblHoraPost1.Text = lblHoraPost2.Text
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Post box of pair 2. It shows the same pair as picPre2_Click, starting from
    ''' checkLineas_Post2.
    ''' </summary>
    Private Sub picPost2_Click(sender As Object, e As EventArgs) Handles picPost2.Click
        If picPost2.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            If cmdAddPost2.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPost2.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            .chkLineas.Checked = checkLineas_Post2

            ' Same slot indexes 2 and 3 as the pre handler, so both entry points show identical
            ' images.
            .picPre1.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 1)

            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 0, True)
            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(2, cmdAddPre2.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(3, cmdAddPost2.Tag, 1, True)
            .visualizarGrafico(checkLineas_Post2)
            .lblHoraPre1.Text = lblHoraPre2.Text
            .lblHoraPost1.Text = lblHoraPost2.Text
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Pair 3 follows the same pattern with slot indexes 4 and 5.
    ''' </summary>
    Private Sub picPre3_Click(sender As Object, e As EventArgs) Handles picPre3.Click
        If picPre3.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            If cmdAddPre3.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPre3.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            .chkLineas.Checked = checkLineas_Pre3
            ' (3 − 1) * 2 = 4 for pre, 5 for post.
            .picPre1.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 1)
            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 0, True)

            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 1, True)
            ' The viewer's starting chart style follows this pre slot's checkLineas flag.
            .visualizarGrafico(checkLineas_Pre3)
            .lblHoraPre1.Text = lblHoraPre3.Text
            .lblHoraPost1.Text = lblHoraPost3.Text
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Post box of pair 3. It shows slots 4 and 5 like the pre handler but starts from
    ''' checkLineas_Post3.
    ''' </summary>
    Private Sub picPost3_Click(sender As Object, e As EventArgs) Handles picPost3.Click
        If picPost3.Image Is Nothing Then
            Exit Sub
        End If
        Dim frmLecturaGrande As New frmLecturaSeleccionada
        With frmLecturaGrande
            If cmdAddPost3.Tag = "fosas" Then
                .chkLineas.Enabled = False
            End If
            .tipoLectura = cmdAddPost3.Tag
            .nombrePaciente = lblPacienteSeleccionado.Text
            .chkLineas.Checked = checkLineas_Post3

            ' The pre side of the viewer is still drawn from slot 4 with the pre button's Tag. A
            ' post click never changes which slot feeds the pre side.
            .picPre1.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 0)
            .picPost1.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 0)

            .picPre1_Lineas.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 1)
            .picPost1_Lineas.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 1)

            .picPre1_Fondo_Blanco.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 0, True)
            .picPost1_Fondo_Blanco.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 0, True)
            .picPre1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(4, cmdAddPre3.Tag, 1, True)
            .picPost1_Lineas_Fondo_Blanco.Image = dibujarParaVistaPrevia(5, cmdAddPost3.Tag, 1, True)

            ' Chooses the initial chart in the viewer from the post slot's flag, matching the
            ' checkbox state set above.
            .visualizarGrafico(checkLineas_Post3)
            .lblHoraPre1.Text = lblHoraPre3.Text
            .lblHoraPost1.Text = lblHoraPost3.Text
            .Show()
        End With
    End Sub

End Class
