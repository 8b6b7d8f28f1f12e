' Handles the patient form's reading slots once readings exist. Clicking a filled slot picture
' opens a frmLecturaSeleccionada window. The chart-style menu redraws every slot, a clear command
' wipes fields, treatments and readings, and the language menu switches and stores the UI culture.
' Drawing goes through dibujarParaVistaPrevia, dibujarParaAfecciones and dibujarParaNervio, which
' choose a routine from a type tag ("total", "cervical", "lumbar" or "fosas") and pass it the
' per-level arrays at index idOrden. Indices run 0 to 11, and each numbered slot owns a pre/post
' pair: slot 4 uses 6 and 7, slot 5 uses 8 and 9, and slot 6 uses 10 and 11.
Imports System.Threading
Imports System.Globalization
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

#Region "Mostrar Lecturas seleccionadas"

    ''' <summary>
    ''' Opens a viewer for slot 4 seen from its pre half. The viewer always gets both halves of the
    ''' pair, so the post reading is shown alongside it.
    ''' </summary>
    Private Sub picPre4_Click(sender As Object, e As EventArgs) Handles picPre4.Click
        ' An empty picture means no reading was taken for this half, so the click does nothing and
        ' no window is created.
        If picPre4.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            ' The line-chart checkbox is disabled for a "fosas" reading, because that type is
            ' drawn by its own routine. This happens before the checkbox state and images are set.
            If cmdAddPre4.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            ' The viewer's type comes from the pre button's Tag. The images below use each half's
            ' own Tag, so the pre and post halves can be drawn as different types.
            mostrarLectura.tipoLectura = cmdAddPre4.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            ' Any nonzero value in checkLineas_Pre4 starts the viewer in line mode; 0 starts it in
            ' bar mode.
            mostrarLectura.chkLineas.Checked = (checkLineas_Pre4 <> 0)

            ' Eight images are built: pre (index 6) and post (index 7), each as bars (third
            ' argument 0) and as lines (1), on the normal background and then on white.
            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 0, True)
            ' The white-background copies repeat the four calls above with fondoBlanco True, so
            ' the viewer can print without the dark background.
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 1, True)

            ' Called only after all eight images are assigned. It receives the same flag that set
            ' the checkbox, so the visible chart matches the checkbox state.
            mostrarLectura.visualizarGrafico(checkLineas_Pre4)
            ' The hour labels are copied from slot 4's pair, not from the viewer's own defaults.
            mostrarLectura.lblHoraPre1.Text = lblHoraPre4.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost4.Text
            ' Show is non-modal. Each click creates a new window, so several viewers can be open
            ' at once.
            mostrarLectura.Show()
        End If
    End Sub

    ''' <summary>
    ''' Builds exactly the same images as picPre4_Click. Only the post tag, checkLineas_Post4 and
    ''' the disabled checkbox for a post fosas reading differ.
    ''' </summary>
    Private Sub picPost4_Click(sender As Object, e As EventArgs) Handles picPost4.Click
        If picPost4.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            If cmdAddPost4.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            mostrarLectura.tipoLectura = cmdAddPost4.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            mostrarLectura.chkLineas.Checked = (checkLineas_Post4 <> 0)

            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 0, True)
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(6, cmdAddPre4.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(7, cmdAddPost4.Tag, 1, True)

            mostrarLectura.visualizarGrafico(checkLineas_Post4)
            mostrarLectura.lblHoraPre1.Text = lblHoraPre4.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost4.Text
            mostrarLectura.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same steps for slot 5 from its pre half: index 8 for pre and 9 for post, with
    ''' checkLineas_Pre5 choosing the starting chart.
    ''' </summary>
    Private Sub picPre5_Click(sender As Object, e As EventArgs) Handles picPre5.Click
        If picPre5.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            If cmdAddPre5.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            mostrarLectura.tipoLectura = cmdAddPre5.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            mostrarLectura.chkLineas.Checked = (checkLineas_Pre5 <> 0)

            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 0, True)
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 1, True)

            mostrarLectura.visualizarGrafico(checkLineas_Pre5)
            mostrarLectura.lblHoraPre1.Text = lblHoraPre5.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost5.Text
            mostrarLectura.Show()
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 from its post half: the images are the same as for picPre5_Click, but the type and
    ''' line flag come from the post button and checkLineas_Post5.
    ''' </summary>
    Private Sub picPost5_Click(sender As Object, e As EventArgs) Handles picPost5.Click
        If picPost5.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            If cmdAddPost5.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            mostrarLectura.tipoLectura = cmdAddPost5.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            mostrarLectura.chkLineas.Checked = (checkLineas_Post5 <> 0)

            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 0, True)
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(8, cmdAddPre5.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(9, cmdAddPost5.Tag, 1, True)

            mostrarLectura.visualizarGrafico(checkLineas_Post5)
            mostrarLectura.lblHoraPre1.Text = lblHoraPre5.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost5.Text
            mostrarLectura.Show()
        End If
    End Sub

    ''' <summary>
    ''' Slot 6 from its pre half: index 10 for pre and 11 for post, with hour labels from
    ''' lblHoraPre6 and lblHoraPost6.
    ''' </summary>
    Private Sub picPre6_Click(sender As Object, e As EventArgs) Handles picPre6.Click
        If picPre6.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            If cmdAddPre6.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            mostrarLectura.tipoLectura = cmdAddPre6.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            mostrarLectura.chkLineas.Checked = (checkLineas_Pre6 <> 0)

            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 0, True)
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 1, True)

            mostrarLectura.visualizarGrafico(checkLineas_Pre6)
            mostrarLectura.lblHoraPre1.Text = lblHoraPre6.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost6.Text
            mostrarLectura.Show()
        End If
    End Sub

    ''' <summary>
    ''' Slot 6 from its post half, with the type and line flag taken from cmdAddPost6 and
    ''' checkLineas_Post6.
    ''' </summary>
    Private Sub picPost6_Click(sender As Object, e As EventArgs) Handles picPost6.Click
        If picPost6.Image IsNot Nothing Then
            Dim mostrarLectura As New frmLecturaSeleccionada

            If cmdAddPost6.Tag = "fosas" Then mostrarLectura.chkLineas.Enabled = False

            mostrarLectura.tipoLectura = cmdAddPost6.Tag
            mostrarLectura.nombrePaciente = lblPacienteSeleccionado.Text
            mostrarLectura.chkLineas.Checked = (checkLineas_Post6 <> 0)

            mostrarLectura.picPre1.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 0, False)
            mostrarLectura.picPost1.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 0, False)
            mostrarLectura.picPre1_Lineas.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 1, False)
            mostrarLectura.picPost1_Lineas.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 1, False)
            'Para imprimir en fondo blanco
            mostrarLectura.picPre1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 0, True)
            mostrarLectura.picPost1_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 0, True)
            mostrarLectura.picPre1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(10, cmdAddPre6.Tag, 1, True)
            mostrarLectura.picPost1_Lineas_Fondo_Blanco.Image = Me.dibujarParaVistaPrevia(11, cmdAddPost6.Tag, 1, True)

            mostrarLectura.visualizarGrafico(checkLineas_Post6)
            mostrarLectura.lblHoraPre1.Text = lblHoraPre6.Text
            mostrarLectura.lblHoraPost1.Text = lblHoraPost6.Text
            mostrarLectura.Show()
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Shared by the clear menu item, the clear button and the new-patient menu item, so starting a
    ''' new patient also wipes the current one.
    ''' </summary>
    Private Sub mnuLimpiarCampos_Click(sender As Object, e As EventArgs) Handles mnuLimpiarCampos.Click, cmdLimpiarCampos.Click, mnuNuevoPaciente.Click
        ' When saveOK is True the user is asked first, and answering No leaves every field,
        ' treatment and reading untouched.
        If saveOK = True Then
            If MsgBox(My.Resources.Recurso.No_se_han_guardado_lecturas_desea_continuar_de_todos_modos, vbQuestion + vbYesNo + vbCritical) = vbNo Then
                Exit Sub
            End If
        End If

        ' Clears fields, then treatments, then readings. The readings call receives True and 0,
        ' and its behaviour depends on limpiarLecturas.
        limpiarCampos()
        limpiarTratamientos()
        limpiarLecturas(True, 0)

        ' All six reading panels are hidden after clearing, so none stays visible from the
        ' previous patient.
        panelLectura1.Visible = False
        panelLectura2.Visible = False
        panelLectura3.Visible = False
        panelLectura4.Visible = False
        panelLectura5.Visible = False
        panelLectura6.Visible = False
    End Sub

    ''' <summary>
    ''' The menu item checks and unchecks itself on click; the slots' pictures are then drawn again
    ''' as line or bar charts to match.
    ''' </summary>
    Private Sub mnuGraficoLineas_Click(sender As Object, e As EventArgs) Handles mnuGraficoLineas.Click
        ' Visits all twelve indices, so both halves of slots 1 to 6 are redrawn in the new style.
        For idOrden = 0 To 11
            Dim grafico As PictureBox = controlDeLectura("pic", idOrden)
            ' Each index has a second picture with the "_a" suffix. Its chart type comes from its
            ' own Tag, while the main picture's type comes from the matching cmdAdd button.
            Dim grafico_a As PictureBox = controlDeLectura("Pic", idOrden, "_a")
            ' Only pictures that already hold an image are redrawn. Empty slots stay empty instead
            ' of getting a chart of unfilled arrays.
            If grafico.Image IsNot Nothing Then
                ' The new Checked state maps to the graficoLineas argument: checked gives 1
                ' (lines) and unchecked gives 0 (bars). Previews are always drawn on the normal
                ' background.
                grafico.Image = dibujarParaVistaPrevia(idOrden, controlDeLectura("cmdAdd", idOrden).Tag, If(mnuGraficoLineas.Checked, 1, 0), False)
            End If
            If grafico_a.Image IsNot Nothing Then
                grafico_a.Image = dibujarParaVistaPrevia(idOrden, grafico_a.Tag, If(mnuGraficoLineas.Checked, 1, 0), False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses a drawing routine from tipoGrafico and graficoLineas and reads every argument from
    ''' the level arrays at idOrden. A tag other than the four known ones returns Nothing, so
    ''' callers end up assigning an empty image.
    ''' </summary>
    Private Function dibujarParaVistaPrevia(idOrden As Integer, tipoGrafico As String, graficoLineas As Integer, Optional fondoBlanco As Boolean = False) As Image
        ' The tags are compared as exact strings, so a tag with different case or extra spaces
        ' falls through to Nothing.
        If tipoGrafico = "total" Then
            If graficoLineas = 0 Then
                ' The bar version receives 26 level values from S1 up to Atlas, then the 52
                ' left/right values (_I, _D) in the same bottom-up order, then fondoBlanco. The
                ' arguments are positional, so their order must match the routine's parameters.
                Return dibujarLecturasTotal_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden), T12(idOrden), T11(idOrden), T10(idOrden), T9(idOrden), T8(idOrden), T7(idOrden),
                                     T6(idOrden), T5(idOrden), T4(idOrden), T3(idOrden), T2(idOrden), T1(idOrden), C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden), Atlas(idOrden),
                                     S1_I(idOrden), S1_D(idOrden), L5_I(idOrden), L5_D(idOrden), L4_I(idOrden), L4_D(idOrden), L3_I(idOrden), L3_D(idOrden), L2_I(idOrden), L2_D(idOrden), L1_I(idOrden), L1_D(idOrden),
                                     T12_I(idOrden), T12_D(idOrden), T11_I(idOrden), T11_D(idOrden), T10_I(idOrden), T10_D(idOrden), T9_I(idOrden), T9_D(idOrden), T8_I(idOrden), T8_D(idOrden), T7_I(idOrden), T7_D(idOrden),
                                     T6_I(idOrden), T6_D(idOrden), T5_I(idOrden), T5_D(idOrden), T4_I(idOrden), T4_D(idOrden), T3_I(idOrden), T3_D(idOrden), T2_I(idOrden), T2_D(idOrden), T1_I(idOrden), T1_D(idOrden),
                                     C7_I(idOrden), C7_D(idOrden), C6_I(idOrden), C6_D(idOrden), C5_I(idOrden), C5_D(idOrden), C4_I(idOrden), C4_D(idOrden), C3_I(idOrden), C3_D(idOrden), C2_I(idOrden), C2_D(idOrden),
                                     C1_I(idOrden), C1_D(idOrden), Atlas_I(idOrden), Atlas_D(idOrden), fondoBlanco)
            Else
                ' The line version receives only the 52 left/right values, from S1 up to Atlas,
                ' with no overall level values.
                Return dibujarLecturasTotalLineas(S1_I(idOrden), S1_D(idOrden), L5_I(idOrden), L5_D(idOrden), L4_I(idOrden), L4_D(idOrden), L3_I(idOrden), L3_D(idOrden),
                                     L2_I(idOrden), L2_D(idOrden), L1_I(idOrden), L1_D(idOrden), T12_I(idOrden), T12_D(idOrden), T11_I(idOrden), T11_D(idOrden), T10_I(idOrden), T10_D(idOrden),
                                     T9_I(idOrden), T9_D(idOrden), T8_I(idOrden), T8_D(idOrden), T7_I(idOrden), T7_D(idOrden), T6_I(idOrden), T6_D(idOrden), T5_I(idOrden), T5_D(idOrden),
                                     T4_I(idOrden), T4_D(idOrden), T3_I(idOrden), T3_D(idOrden), T2_I(idOrden), T2_D(idOrden), T1_I(idOrden), T1_D(idOrden), C7_I(idOrden), C7_D(idOrden),
                                     C6_I(idOrden), C6_D(idOrden), C5_I(idOrden), C5_D(idOrden), C4_I(idOrden), C4_D(idOrden), C3_I(idOrden), C3_D(idOrden), C2_I(idOrden), C2_D(idOrden),
                                     C1_I(idOrden), C1_D(idOrden), Atlas_I(idOrden), Atlas_D(idOrden), fondoBlanco)
            End If
        ElseIf tipoGrafico = "fosas" Then
            ' For "fosas", line mode comes from mnuGraficoLineas.Checked rather than
            ' graficoLineas. Only S1 and L5 at idOrden are passed, and the third argument is fixed
            ' at False.
            Return dibujarFosas(mnuGraficoLineas.Checked, S1(idOrden), L5(idOrden), False, fondoBlanco)
        ElseIf tipoGrafico = "cervical" Then
            If graficoLineas = 0 Then
                ' The cervical bar version receives nine levels, T1, C7 to C1 and Atlas, followed
                ' by their 18 left/right values.
                Return dibujarLecturasCervical_1(T1(idOrden), C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden), Atlas(idOrden),
                                              T1_I(idOrden), T1_D(idOrden), C7_I(idOrden), C7_D(idOrden), C6_I(idOrden), C6_D(idOrden), C5_I(idOrden), C5_D(idOrden),
                                              C4_I(idOrden), C4_D(idOrden), C3_I(idOrden), C3_D(idOrden), C2_I(idOrden), C2_D(idOrden), C1_I(idOrden), C1_D(idOrden),
                                              Atlas_I(idOrden), Atlas_D(idOrden), fondoBlanco)
            Else
                ' The cervical line version receives the same 18 left/right values, from T1 up to
                ' Atlas.
                Return dibujarLecturasCervicalLineas(T1_I(idOrden), T1_D(idOrden), C7_I(idOrden), C7_D(idOrden), C6_I(idOrden), C6_D(idOrden), C5_I(idOrden), C5_D(idOrden), C4_I(idOrden), C4_D(idOrden), C3_I(idOrden), C3_D(idOrden), C2_I(idOrden), C2_D(idOrden),
                           C1_I(idOrden), C1_D(idOrden), Atlas_I(idOrden), Atlas_D(idOrden), fondoBlanco)
            End If
        ElseIf tipoGrafico = "lumbar" Then
            If graficoLineas = 0 Then
                ' The lumbar bar version receives six levels, S1 to L1, followed by their 12
                ' left/right values.
                Return dibujarLecturasLumbar_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden),
                                   S1_I(idOrden), S1_D(idOrden), L5_I(idOrden), L5_D(idOrden), L4_I(idOrden), L4_D(idOrden), L3_I(idOrden), L3_D(idOrden),
                                   L2_I(idOrden), L2_D(idOrden), L1_I(idOrden), L1_D(idOrden), fondoBlanco)
            Else
                ' The lumbar line version receives 14 left/right values, adding T12 above L1,
                ' which the bar version does not get.
                Return dibujarLecturasLumbarLineas(S1_I(idOrden), S1_D(idOrden), L5_I(idOrden), L5_D(idOrden), L4_I(idOrden), L4_D(idOrden), L3_I(idOrden), L3_D(idOrden), L2_I(idOrden), L2_D(idOrden),
                               L1_I(idOrden), L1_D(idOrden), T12_I(idOrden), T12_D(idOrden), fondoBlanco)
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Draws the organs affected by one reading slot, for the affections page. The organ drawings
    ''' have no line or white-background variant, so graficoLineas and fondoBlanco change nothing.
    ''' A "fosas" reading or any other type returns Nothing.
    ''' </summary>
    Private Function dibujarParaAfecciones(idOrden As Integer, tipoGrafico As String, graficoLineas As Integer, fondoBlanco As Boolean) As Image
        ' The total drawing receives 25 level values, S1 through C1. It gets neither Atlas nor any
        ' left/right values.
        If tipoGrafico = "total" Then
            Return dibujarafeccionesTotal_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden), T12(idOrden), T11(idOrden), T10(idOrden), T9(idOrden), T8(idOrden), T7(idOrden),
                                            T6(idOrden), T5(idOrden), T4(idOrden), T3(idOrden), T2(idOrden), T1(idOrden), C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden))
        ElseIf tipoGrafico = "cervical" Then
            ' The cervical drawing receives only C7 to C1, seven values, without T1 or Atlas,
            ' unlike the cervical preview.
            Return dibujarafeccionesCervical_1(C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden))
        ElseIf tipoGrafico = "lumbar" Then
            ' The lumbar drawing receives the six levels S1 to L1.
            Return dibujarafeccionesLumbar_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden))
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Same as dibujarParaAfecciones, for the nervous-system drawing of the slot.
    ''' </summary>
    Private Function dibujarParaNervio(idOrden As Integer, tipoGrafico As String, graficoLineas As Integer, fondoBlanco As Boolean) As Image
        ' The nervous-system drawings receive the same level sets as dibujarParaAfecciones: 25
        ' values for "total", C7 to C1 for "cervical" and S1 to L1 for "lumbar".
        If tipoGrafico = "total" Then
            Return dibujarsistemanerviosoTotal_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden), T12(idOrden), T11(idOrden), T10(idOrden), T9(idOrden), T8(idOrden), T7(idOrden),
                                                  T6(idOrden), T5(idOrden), T4(idOrden), T3(idOrden), T2(idOrden), T1(idOrden), C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden))
        ElseIf tipoGrafico = "cervical" Then
            Return dibujarsistemanerviosoCervical_1(C7(idOrden), C6(idOrden), C5(idOrden), C4(idOrden), C3(idOrden), C2(idOrden), C1(idOrden))
        ElseIf tipoGrafico = "lumbar" Then
            Return dibujarsistemanerviosoLumbar_1(S1(idOrden), L5(idOrden), L4(idOrden), L3(idOrden), L2(idOrden), L1(idOrden))
        Else
            ' A "fosas" reading or an unknown tag produces no drawing.
            Return Nothing
        End If
    End Function

#Region "IDIOMA"
    ''' <summary>
    ''' The culture is set on the UI thread before aplicarIdioma runs, so that call already sees the
    ''' new culture.
    ''' </summary>
    Private Sub mnuIdiomaEspanol_Click(sender As Object, e As EventArgs) Handles mnuIdiomaEspanol.Click
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-AR")
        ' SaveSetting keeps the choice in the per-user VB program settings under the application
        ' name, section "Config", key "Idioma", so the choice can be read back on a later start.
        SaveSetting(Application.ProductName, "Config", "Idioma", "es-AR")
        aplicarIdioma()
        ' The three language items are set explicitly, so exactly one stays checked whichever was
        ' checked before.
        mnuIdiomaEspanol.Checked = True
        mnuIdiomaIngles.Checked = False
        mnuIdiomaPortugues.Checked = False
    End Sub

    ''' <summary>
    ''' Same steps for English, culture "en-US".
    ''' </summary>
    Private Sub mnuIdiomaIngles_Click(sender As Object, e As EventArgs) Handles mnuIdiomaIngles.Click
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
        SaveSetting(Application.ProductName, "Config", "Idioma", "en-US")
        aplicarIdioma()
        mnuIdiomaEspanol.Checked = False
        mnuIdiomaIngles.Checked = True
        mnuIdiomaPortugues.Checked = False
    End Sub

    ''' <summary>
    ''' Same steps for Portuguese, culture "pt-BR".
    ''' </summary>
    Private Sub mnuIdiomaPortugues_Click(sender As Object, e As EventArgs) Handles mnuIdiomaPortugues.Click
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("pt-BR")
        SaveSetting(Application.ProductName, "Config", "Idioma", "pt-BR")
        aplicarIdioma()
        mnuIdiomaEspanol.Checked = False
        mnuIdiomaIngles.Checked = False
        mnuIdiomaPortugues.Checked = True
    End Sub
#End Region

    ''' <summary>
    ''' Opens the temperature stabilization window modally. ShowDialog blocks this form until that
    ''' window closes.
    ''' </summary>
    Private Sub mnuEstabilizarTemperaturas_Click(sender As Object, e As EventArgs) Handles mnuEstabilizarTemperaturas.Click
        Dim miEstabilizacion As New frmEstabilizarTemperaturas
        miEstabilizacion.ShowDialog()
    End Sub


End Class
