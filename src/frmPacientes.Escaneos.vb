' Runs the scan workflow of the patient form: the scan menu opened from the sixth pair's pre and
' post add buttons, the menu handlers for the fossa, full and cervical scans, and the four scan
' buttons that open a free pair. The slot to fill is chosen through the shared fields
' numLecturaSeleccionada (pair 1 to 6) and ordenLecturaSeleccionada ("pre" or "post"), and these
' must be set before a scan handler runs. Each scan handler opens frmLecturas modally. Only when
' that dialog returns OK does the handler map the slot to an index from 0 to 11, store or load the
' values for that index, draw the reading, and write the time, image and kind into the slot's
' label, picture box and add button. The add button's Tag holds the kind of reading in each slot,
' with an empty string meaning the slot is free. That Tag is read back both to limit the menu for
' the partner slot and to find the first free pair.
Imports System.Data.SQLite
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Microsoft.Office.Interop

Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

#Region "Eventos de los CONTROLES"
    ''' <summary>
    ''' Selects the pre slot of pair 6 and offers only the scan kinds that fit the reading already
    ''' in post 6. An empty partner Tag enables all four items. A known kind enables only that same
    ''' kind, so both readings of a pair are always of one kind. For example, if post 6 holds a
    ''' "cervical" reading, only the cervical item stays enabled.
    ''' </summary>
    Private Sub cmdAddPre6_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPre6.MouseClick

        'Verificamos que el boton pulsado no sea el derecho
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            ' These shared fields tell whichever scan menu handler runs next which slot to fill,
            ' so they are set before the menu is shown.
            numLecturaSeleccionada = 6
            ordenLecturaSeleccionada = "pre"

            'Verificamos si hay alguna lectura en el otro lado (es1 o post1)...
            If cmdAddPost6.Tag = "" Then

                'De no haberlo, habilitamos todo el menú
                mnuEscaneoCervical.Enabled = True
                mnuEscaneoFosas.Enabled = True
                mnuEscaneoLumbar.Enabled = True
                mnuEscaneoTotal.Enabled = True

                'Si es alguno de los dos parciales, habilitamos solo el 
                ' necesario para el otro lado
            ElseIf cmdAddPost6.Tag = "fosas" Then
                mnuEscaneoCervical.Enabled = False
                mnuEscaneoFosas.Enabled = True
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = False
            ElseIf cmdAddPost6.Tag = "total" Then
                mnuEscaneoCervical.Enabled = False
                mnuEscaneoFosas.Enabled = False
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = True
            ElseIf cmdAddPost6.Tag = "cervical" Then
                mnuEscaneoCervical.Enabled = True
                mnuEscaneoFosas.Enabled = False
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = False
            ElseIf cmdAddPost6.Tag = "lumbar" Then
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

            'Una vez configurado el menu, lo mostramos
            Me.mnuEscaneos.Show(CType(sender, Control), e.Location)
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the pre 6 handler. It selects the post slot of pair 6 and limits the menu by the
    ''' kind stored in the pre 6 button's Tag, so a post reading matches the kind of an existing pre
    ''' reading.
    ''' </summary>
    Private Sub cmdAddPost6_MouseClick(sender As Object, e As MouseEventArgs) Handles cmdAddPost6.MouseClick

        'Verificamos que el boton pulsado no sea el derecho
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            numLecturaSeleccionada = 6
            ordenLecturaSeleccionada = "post"

            'Verificamos si hay alguna lectura en el otro lado (es1 o post1)...
            If cmdAddPre6.Tag = "" Then

                'De no haberlo, habilitamos todo el menú
                mnuEscaneoCervical.Enabled = True
                mnuEscaneoFosas.Enabled = True
                mnuEscaneoLumbar.Enabled = True
                mnuEscaneoTotal.Enabled = True

                'Si es alguno de los dos parciales, habilitamos solo el 
                ' necesario para el otro lado
            ElseIf cmdAddPre6.Tag = "fosas" Then
                mnuEscaneoCervical.Enabled = False
                mnuEscaneoFosas.Enabled = True
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = False
            ElseIf cmdAddPre6.Tag = "total" Then
                mnuEscaneoCervical.Enabled = False
                mnuEscaneoFosas.Enabled = False
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = True
            ElseIf cmdAddPre6.Tag = "cervical" Then
                mnuEscaneoCervical.Enabled = True
                mnuEscaneoFosas.Enabled = False
                mnuEscaneoLumbar.Enabled = False
                mnuEscaneoTotal.Enabled = False
            ElseIf cmdAddPre6.Tag = "lumbar" Then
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

            'Una vez configurado el menu, lo mostramos
            Me.mnuEscaneos.Show(CType(sender, Control), e.Location)
        End If

    End Sub

#End Region


#Region "Eventos del MDI"
    ''' <summary>
    ''' Opens the calometer form from both the menu item and the toolbar button. Dispose is called
    ''' after ShowDialog returns because a form shown with ShowDialog is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub mnuNeuroCalometro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNeuroCalometro.Click, cmdNeurocalometro.Click
        Dim f As New frmNeuroCalometro
        f.ShowDialog()
        f.Dispose()
    End Sub
#End Region
#Region "Eventos de la BARRA INFERIOR"

    ''' <summary>
    ''' Takes a fossa reading for the slot already chosen in numLecturaSeleccionada and
    ''' ordenLecturaSeleccionada. Unlike the full and cervical scans, it does not call
    ''' cargarObtenidos. Instead it writes the two fossa values straight into S1 and L5 at the slot
    ''' index and keeps the line-check result in a per-slot variable.
    ''' </summary>
    Private Sub mnuEscaneoFosas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEscaneoFosas.Click
        tipoLecturaSeleccionada = "fosas"
        ' Both values are zeroed before the dialog opens, so S1(i) and L5(i) receive 0 unless they
        ' are set while the dialog is shown.
        fosaDERobtenida = 0
        fosaIZQobtenida = 0

        Dim i As Integer

        ' The dialog gets the same slot selection, and its Tag carries the kind of scan.
        Dim f As New frmLecturas With {.numLecturaSeleccionada = numLecturaSeleccionada,
                .ordenLecturaSeleccionada = ordenLecturaSeleccionada,
                .Tag = "fosas",
                .Text = My.Resources.Recurso.Escaneo_fosas}
        ' The lines option is unchecked and applied through tildarLineas before being locked, so a
        ' fossa scan always runs with it off.
        f.chkLineas.Checked = False

        f.tildarLineas()
        f.chkLineas.Enabled = False
        ' The distance label is hidden only for this kind of scan; the full and cervical scans
        ' leave it as it is.
        f.lblDistancia.Visible = False

        'Mostramos el formulario
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Una vez Aceptado el escaneo, pasamos los datos obtenidos a las variables
            If numLecturaSeleccionada = 1 Then
                ' The slot index is (pair - 1) * 2, plus 1 for post. For example, pair 1 pre gives
                ' 0, pair 4 post gives 7 and pair 6 post gives 11. This matches the index
                ' cmdEscaneo_Click uses with controlDeLectura for the pre and post add buttons.
                If ordenLecturaSeleccionada = "pre" Then
                    i = 0
                    ' checkLineasObtenido is copied into the variable of this same pre or post
                    ' slot, so each of the twelve slots keeps its own line-check result.
                    checkLineas_Pre1 = checkLineasObtenido
                Else
                    i = 1
                    checkLineas_Post1 = checkLineasObtenido
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 2
                    checkLineas_Pre2 = checkLineasObtenido
                Else
                    i = 3
                    checkLineas_Post2 = checkLineasObtenido
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 4
                    checkLineas_Pre3 = checkLineasObtenido
                Else
                    i = 5
                    checkLineas_Post3 = checkLineasObtenido
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 6
                    checkLineas_Pre4 = checkLineasObtenido
                Else
                    i = 7
                    checkLineas_Post4 = checkLineasObtenido
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 8
                    checkLineas_Pre5 = checkLineasObtenido
                Else
                    i = 9
                    checkLineas_Post5 = checkLineasObtenido
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 10
                    checkLineas_Pre6 = checkLineasObtenido
                Else
                    i = 11
                    checkLineas_Post6 = checkLineasObtenido
                End If
            End If

            ' limpiarLecturas is called before S1(i) and L5(i) are assigned, so whatever it resets
            ' for slot i cannot overwrite the values stored just below it.
            limpiarLecturas(False, i)

            ' The left fossa value goes into S1 and the right one into L5 at the slot index. For
            ' example, a pair 2 post reading writes S1(3) and L5(3).
            S1(i) = fosaIZQobtenida
            L5(i) = fosaDERobtenida

            'dibujamos la lectura obtenida en el formulario
            Dim imgLectura As Image = dibujarFosas(mnuGraficoLineas.Checked, fosaIZQobtenida, fosaDERobtenida, False, False)

            'Les asignamos el dibujo a los componentes correspondientes
            If numLecturaSeleccionada = 1 Then
                ' The slot's time label, picture and add button are updated together. The Tag
                ' written to the button marks the slot as used and records its kind, which the
                ' add-button menus and cmdEscaneo_Click read back.
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre1.Text = Now.ToShortTimeString
                    picPre1.Image = imgLectura
                    cmdAddPre1.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost1.Text = Now.ToShortTimeString
                    picPost1.Image = imgLectura
                    cmdAddPost1.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre2.Text = Now.ToShortTimeString
                    picPre2.Image = imgLectura
                    cmdAddPre2.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost2.Text = Now.ToShortTimeString
                    picPost2.Image = imgLectura
                    cmdAddPost2.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre3.Text = Now.ToShortTimeString
                    picPre3.Image = imgLectura
                    cmdAddPre3.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost3.Text = Now.ToShortTimeString
                    picPost3.Image = imgLectura
                    cmdAddPost3.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre4.Text = Now.ToShortTimeString
                    picPre4.Image = imgLectura
                    cmdAddPre4.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost4.Text = Now.ToShortTimeString
                    picPost4.Image = imgLectura
                    cmdAddPost4.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre5.Text = Now.ToShortTimeString
                    picPre5.Image = imgLectura
                    cmdAddPre5.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost5.Text = Now.ToShortTimeString
                    picPost5.Image = imgLectura
                    cmdAddPost5.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre6.Text = Now.ToShortTimeString
                    picPre6.Image = imgLectura
                    cmdAddPre6.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost6.Text = Now.ToShortTimeString
                    picPost6.Image = imgLectura
                    cmdAddPost6.Tag = tipoLecturaSeleccionada
                End If
            End If

        End If
        ' The dialog is disposed whether or not the scan was accepted. When it is cancelled
        ' nothing is written, so the slot's Tag and picture keep their previous state.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Takes a full-spine reading for the selected slot. After OK, it maps the slot to its index,
    ''' calls cargarObtenidos for that index, and draws from the *Obtenido fields in one of two
    ''' views, chosen by the lines menu item.
    ''' </summary>
    Private Sub mnuEscaneoTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEscaneoTotal.Click
        tipoLecturaSeleccionada = "total"
        Dim f As New frmLecturas With {.numLecturaSeleccionada = numLecturaSeleccionada,
                .ordenLecturaSeleccionada = ordenLecturaSeleccionada,
                .Tag = "total"}
        f.chkLineas.Checked = False
        f.tildarLineas()
        ' The title is set after tildarLineas here, whereas the fossa scan sets it in the
        ' initializer. The lines option is not locked for this kind of scan.
        f.Text = My.Resources.Recurso.Escaneo_total
        Dim i As Integer
        'Mostramos el formulario
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Una vez Aceptado el escaneo, pasamos los datos obtenidos a las variables
            If numLecturaSeleccionada = 1 Then
                ' Uses the same slot-to-index rule as the fossa scan: pair 3 pre gives 4 and pair
                ' 5 post gives 9.
                If ordenLecturaSeleccionada = "pre" Then
                    i = 0
                Else
                    i = 1
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 2
                Else
                    i = 3
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 4
                Else
                    i = 5
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 6
                Else
                    i = 7
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 8
                Else
                    i = 9
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 10
                Else
                    i = 11
                End If
            End If


            ' Must run before drawing, because both drawing calls below read the *Obtenido fields
            ' for slot i.
            cargarObtenidos(i)

            Dim imgLectura As Image

            'dibujamos la lectura total con los datos de las lecturas obtenidas en el formulario
            If mnuGraficoLineas.Checked = False Then
                ' Without the lines view, one difference value per level is passed, 26 in all. The
                ' order is S1, L5 to L1, T12 to T1, C7 to C1 and then Atlas, followed by the final
                ' False.
                imgLectura = dibujarLecturasTotal(difS1Obtenido, difL5Obtenido, difL4Obtenido, difL3Obtenido,
                                difL2Obtenido, difL1Obtenido, difT12Obtenido, difT11Obtenido,
                                difT10Obtenido, difT9Obtenido, difT8Obtenido, difT7Obtenido,
                                difT6Obtenido, difT5Obtenido, difT4Obtenido, difT3Obtenido,
                                difT2Obtenido, difT1Obtenido, difC7Obtenido, difC6Obtenido,
                                difC5Obtenido, difC4Obtenido, difC3Obtenido, difC2Obtenido,
                                difC1Obtenido, difAtlasObtenido, False)
            Else
                ' With the lines view, each level passes its left (I) and right (D) value instead.
                ' This gives 52 values in the same order from S1 to Atlas, again followed by
                ' False.
                imgLectura = dibujarLecturasTotalLineas(S1_I_Obtenido, S1_D_Obtenido, L5_I_Obtenido, L5_D_Obtenido, L4_I_Obtenido, L4_D_Obtenido,
                                     L3_I_Obtenido, L3_D_Obtenido, L2_I_Obtenido, L2_D_Obtenido, L1_I_Obtenido, L1_D_Obtenido,
                                     T12_I_Obtenido, T12_D_Obtenido, T11_I_Obtenido, T11_D_Obtenido, T10_I_Obtenido, T10_D_Obtenido,
                                     T9_I_Obtenido, T9_D_Obtenido, T8_I_Obtenido, T8_D_Obtenido, T7_I_Obtenido, T7_D_Obtenido,
                                     T6_I_Obtenido, T6_D_Obtenido, T5_I_Obtenido, T5_D_Obtenido, T4_I_Obtenido, T4_D_Obtenido,
                                     T3_I_Obtenido, T3_D_Obtenido, T2_I_Obtenido, T2_D_Obtenido, T1_I_Obtenido, T1_D_Obtenido,
                                     C7_I_Obtenido, C7_D_Obtenido, C6_I_Obtenido, C6_D_Obtenido, C5_I_Obtenido, C5_D_Obtenido,
                                     C4_I_Obtenido, C4_D_Obtenido, C3_I_Obtenido, C3_D_Obtenido, C2_I_Obtenido, C2_D_Obtenido,
                                     C1_I_Obtenido, C1_D_Obtenido, Atlas_I_Obtenido, Atlas_D_Obtenido, False)
            End If
            'Les asignamos el dibujo a los componentes correspondientes
            If numLecturaSeleccionada = 1 Then
                ' Performs the same slot update as the fossa scan, writing "total" into the add
                ' button's Tag, so the partner slot's menu will then offer only the full scan.
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre1.Text = Now.ToShortTimeString
                    picPre1.Image = imgLectura
                    cmdAddPre1.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost1.Text = Now.ToShortTimeString
                    picPost1.Image = imgLectura
                    cmdAddPost1.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre2.Text = Now.ToShortTimeString
                    picPre2.Image = imgLectura
                    cmdAddPre2.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost2.Text = Now.ToShortTimeString
                    picPost2.Image = imgLectura
                    cmdAddPost2.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre3.Text = Now.ToShortTimeString
                    picPre3.Image = imgLectura
                    cmdAddPre3.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost3.Text = Now.ToShortTimeString
                    picPost3.Image = imgLectura
                    cmdAddPost3.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre4.Text = Now.ToShortTimeString
                    picPre4.Image = imgLectura
                    cmdAddPre4.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost4.Text = Now.ToShortTimeString
                    picPost4.Image = imgLectura
                    cmdAddPost4.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre5.Text = Now.ToShortTimeString
                    picPre5.Image = imgLectura
                    cmdAddPre5.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost5.Text = Now.ToShortTimeString
                    picPost5.Image = imgLectura
                    cmdAddPost5.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre6.Text = Now.ToShortTimeString
                    picPre6.Image = imgLectura
                    cmdAddPre6.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost6.Text = Now.ToShortTimeString
                    picPost6.Image = imgLectura
                    cmdAddPost6.Tag = tipoLecturaSeleccionada
                End If
            End If
        End If
        ' The dialog is disposed on both OK and cancel; a cancelled scan leaves the slot
        ' untouched.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Takes a cervical reading for the selected slot. It follows the same steps as the full scan,
    ''' loading the slot's values through cargarObtenidos, but it draws only the levels from T1 up
    ''' to Atlas.
    ''' </summary>
    Private Sub mnuEscaneoCervical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEscaneoCervical.Click
        tipoLecturaSeleccionada = "cervical"
        Dim f As New frmLecturas With {.numLecturaSeleccionada = numLecturaSeleccionada,
                .ordenLecturaSeleccionada = ordenLecturaSeleccionada,
                .Tag = "cervical"}
        f.chkLineas.Checked = False
        f.tildarLineas()

        ' The title comes from the resources after the lines option has been applied; as with the
        ' full scan, the option stays editable.
        f.Text = My.Resources.Recurso.Escaneo_cervical
        Dim i As Integer
        'Mostramos el formulario
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Una vez Aceptado el escaneo, pasamos los datos obtenidos a las variables
            If numLecturaSeleccionada = 1 Then
                ' Slot index rule: (pair - 1) * 2 for pre and one more for post, so pair 2 post
                ' gives 3.
                If ordenLecturaSeleccionada = "pre" Then
                    i = 0
                Else
                    i = 1
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 2
                Else
                    i = 3
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 4
                Else
                    i = 5
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 6
                Else
                    i = 7
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 8
                Else
                    i = 9
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    i = 10
                Else
                    i = 11
                End If
            End If

            ' The values are loaded for slot i before drawing, since both cervical drawing calls
            ' read the *Obtenido fields.
            cargarObtenidos(i)

            Dim imgLectura As Image

            'dibujamos la lectura cervical con los datos de las lecturas obtenidas en el formulario
            If mnuGraficoLineas.Checked = False Then
                ' Passes 9 difference values in the order T1, C7 to C1 and Atlas, with the final
                ' False.
                imgLectura = dibujarLecturasCervical(difT1Obtenido, difC7Obtenido, difC6Obtenido, difC5Obtenido,
                                        difC4Obtenido, difC3Obtenido, difC2Obtenido, difC1Obtenido,
                                        difAtlasObtenido, False)
            Else
                ' The lines view passes the left and right values for the same nine levels, 18
                ' values in that order.
                imgLectura = dibujarLecturasCervicalLineas(T1_I_Obtenido, T1_D_Obtenido, C7_I_Obtenido, C7_D_Obtenido, C6_I_Obtenido, C6_D_Obtenido,
                                        C5_I_Obtenido, C5_D_Obtenido, C4_I_Obtenido, C4_D_Obtenido, C3_I_Obtenido, C3_D_Obtenido, C2_I_Obtenido, C2_D_Obtenido,
                                        C1_I_Obtenido, C1_D_Obtenido, Atlas_I_Obtenido, Atlas_D_Obtenido, False)
            End If
            'Les asignamos el dibujo a los componentes correspondientes
            If numLecturaSeleccionada = 1 Then
                ' Writing "cervical" into the add button's Tag later limits the partner slot's
                ' menu to the cervical scan only.
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre1.Text = Now.ToShortTimeString
                    picPre1.Image = imgLectura
                    cmdAddPre1.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost1.Text = Now.ToShortTimeString
                    picPost1.Image = imgLectura
                    cmdAddPost1.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 2 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre2.Text = Now.ToShortTimeString
                    picPre2.Image = imgLectura
                    cmdAddPre2.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost2.Text = Now.ToShortTimeString
                    picPost2.Image = imgLectura
                    cmdAddPost2.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 3 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre3.Text = Now.ToShortTimeString
                    picPre3.Image = imgLectura
                    cmdAddPre3.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost3.Text = Now.ToShortTimeString
                    picPost3.Image = imgLectura
                    cmdAddPost3.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 4 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre4.Text = Now.ToShortTimeString
                    picPre4.Image = imgLectura
                    cmdAddPre4.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost4.Text = Now.ToShortTimeString
                    picPost4.Image = imgLectura
                    cmdAddPost4.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 5 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre5.Text = Now.ToShortTimeString
                    picPre5.Image = imgLectura
                    cmdAddPre5.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost5.Text = Now.ToShortTimeString
                    picPost5.Image = imgLectura
                    cmdAddPost5.Tag = tipoLecturaSeleccionada
                End If
            ElseIf numLecturaSeleccionada = 6 Then
                If ordenLecturaSeleccionada = "pre" Then
                    lblHoraPre6.Text = Now.ToShortTimeString
                    picPre6.Image = imgLectura
                    cmdAddPre6.Tag = tipoLecturaSeleccionada
                Else
                    lblHoraPost6.Text = Now.ToShortTimeString
                    picPost6.Image = imgLectura
                    cmdAddPost6.Tag = tipoLecturaSeleccionada
                End If
            End If
        End If
        ' The dialog is disposed after it closes, whatever its result.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The four scan buttons open the first pair whose two slots hold no reading, show its panel
    ''' and take its pre reading through the scan menu's handler of the same kind.
    ''' </summary>
    Private Sub cmdEscaneo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEscaneoFosas.Click, cmdEscaneoTotal.Click, cmdEscaneoCervical.Click, cmdEscaneoLumbar.Click
        ' An idPaciente of zero means no patient is selected, so the user is warned and no pair is
        ' opened.
        If idPaciente = 0 Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_un_paciente_antes_de_iniciar_lecturas, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Searches pairs 1 to 6 for the first one with both slots free, where pair p uses the add
        ' buttons at index p*2-2 (pre) and p*2-1 (post). For example, if pairs 1 and 2 hold
        ' readings, the loop stops at par = 3 after checking indices 4 and 5. A pair with only one
        ' slot filled counts as taken and is skipped.
        Dim par As Integer = 1
        Do While par <= 6 AndAlso (controlDeLectura("cmdAdd", par * 2 - 2).Tag <> "" OrElse controlDeLectura("cmdAdd", par * 2 - 1).Tag <> "")
            par += 1
        Loop
        ' par reaches 7 only when each of the six pairs has at least one reading.
        If par > 6 Then
            MsgBox(My.Resources.Recurso.No_se_pueden_crear_mas_de_6_pares_de_lecturas, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The pair's panel is found by name, from panelLectura1 to panelLectura6. It stays visible
        ' even if the scan dialog is then cancelled. Because no Tag is written in that case, the
        ' next click on a scan button picks the same pair again.
        panelLecturas.Controls("panelLectura" & par).Visible = True
        numLecturaSeleccionada = par
        ' A new pair always starts with its pre reading. The post slot is filled later from the
        ' add-button menus, which keep it to the same kind.
        ordenLecturaSeleccionada = "pre"
        ' The chosen handler reads the slot selection set just above. Any sender other than the
        ' first three buttons falls through to the lumbar handler.
        If sender Is cmdEscaneoFosas Then
            mnuEscaneoFosas_Click(sender, e)
        ElseIf sender Is cmdEscaneoTotal Then
            mnuEscaneoTotal_Click(sender, e)
        ElseIf sender Is cmdEscaneoCervical Then
            mnuEscaneoCervical_Click(sender, e)
        Else
            mnuEscaneoLumbar_Click(sender, e)
        End If
    End Sub
#End Region


End Class
