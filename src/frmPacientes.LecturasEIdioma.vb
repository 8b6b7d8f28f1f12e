' Holds the twelve reading slots of the patient form and the routine that retranslates its
' interface. Each named array from S1 up to Atlas comes in three forms: the plain array, an _I
' array and a _D array, all indexed by the same slot number from 0 to 11. limpiarLecturas zeroes
' those arrays, either in every slot or in one slot, and blanks the picture boxes, time labels and
' button tags tied to the slots. cargarObtenidos fills one slot from values held in modFunctions.
' aplicarIdioma rewrites captions from the resource class and keeps the combo box selections by
' index across the rebuild.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    Sub limpiarLecturas(ByVal Todo As Boolean, ByVal ID As Integer)
        If Todo Then
            ' Runs over indices 0 to 11, the same twelve slots that the single-slot branch maps to
            ' Pre1 through Post6, so each array must accept at least those indices.
            For iNd = 0 To 11
                S1(iNd) = 0
                L5(iNd) = 0
                L4(iNd) = 0
                L3(iNd) = 0
                L2(iNd) = 0
                L1(iNd) = 0
                T12(iNd) = 0
                T11(iNd) = 0
                T10(iNd) = 0
                T9(iNd) = 0
                T8(iNd) = 0
                T7(iNd) = 0
                T6(iNd) = 0
                T5(iNd) = 0
                T4(iNd) = 0
                T3(iNd) = 0
                T2(iNd) = 0
                T1(iNd) = 0
                C7(iNd) = 0
                C6(iNd) = 0
                C5(iNd) = 0
                C4(iNd) = 0
                C3(iNd) = 0
                C2(iNd) = 0
                C1(iNd) = 0
                Atlas(iNd) = 0

                ' The _I set is zeroed at the same index inside the same loop, so all three forms
                ' of each array stay empty together for every slot.
                S1_I(iNd) = 0
                L5_I(iNd) = 0
                L4_I(iNd) = 0
                L3_I(iNd) = 0
                L2_I(iNd) = 0
                L1_I(iNd) = 0
                T12_I(iNd) = 0
                T11_I(iNd) = 0
                T10_I(iNd) = 0
                T9_I(iNd) = 0
                T8_I(iNd) = 0
                T7_I(iNd) = 0
                T6_I(iNd) = 0
                T5_I(iNd) = 0
                T4_I(iNd) = 0
                T3_I(iNd) = 0
                T2_I(iNd) = 0
                T1_I(iNd) = 0
                C7_I(iNd) = 0
                C6_I(iNd) = 0
                C5_I(iNd) = 0
                C4_I(iNd) = 0
                C3_I(iNd) = 0
                C2_I(iNd) = 0
                C1_I(iNd) = 0
                Atlas_I(iNd) = 0

                ' The _D set is the third form, cleared in the same pass so that no slot keeps
                ' values in one form after the others are zeroed.
                S1_D(iNd) = 0
                L5_D(iNd) = 0
                L4_D(iNd) = 0
                L3_D(iNd) = 0
                L2_D(iNd) = 0
                L1_D(iNd) = 0
                T12_D(iNd) = 0
                T11_D(iNd) = 0
                T10_D(iNd) = 0
                T9_D(iNd) = 0
                T8_D(iNd) = 0
                T7_D(iNd) = 0
                T6_D(iNd) = 0
                T5_D(iNd) = 0
                T4_D(iNd) = 0
                T3_D(iNd) = 0
                T2_D(iNd) = 0
                T1_D(iNd) = 0
                C7_D(iNd) = 0
                C6_D(iNd) = 0
                C5_D(iNd) = 0
                C4_D(iNd) = 0
                C3_D(iNd) = 0
                C2_D(iNd) = 0
                C1_D(iNd) = 0
                Atlas_D(iNd) = 0
            Next
            ' Once the values are cleared, the pictures are released as well, so no slot shows an
            ' image after its numbers are gone.
            picPre1.Image = Nothing
            picPre2.Image = Nothing
            picPre3.Image = Nothing
            picPre4.Image = Nothing
            picPre5.Image = Nothing
            picPre6.Image = Nothing
            picPost1.Image = Nothing
            picPost2.Image = Nothing
            picPost3.Image = Nothing
            picPost4.Image = Nothing
            picPost5.Image = Nothing
            picPost6.Image = Nothing

            ' The _a controls are a second copy of each slot's picture and time label. They are
            ' cleared alongside the first copy so both views of a slot agree.
            PicPre1_a.Image = Nothing
            PicPre2_a.Image = Nothing
            PicPre3_a.Image = Nothing
            PicPre4_a.Image = Nothing
            PicPre5_a.Image = Nothing
            PicPre6_a.Image = Nothing
            PicPost1_a.Image = Nothing
            PicPost2_a.Image = Nothing
            PicPost3_a.Image = Nothing
            PicPost4_a.Image = Nothing
            PicPost5_a.Image = Nothing
            PicPost6_a.Image = Nothing

            ' Each add button's Tag holds a per-slot string, and it is set to empty here together
            ' with its picture and time label.
            cmdAddPre1.Tag = ""
            cmdAddPost1.Tag = ""
            cmdAddPre2.Tag = ""
            cmdAddPost2.Tag = ""
            cmdAddPre3.Tag = ""
            cmdAddPost3.Tag = ""
            cmdAddPre4.Tag = ""
            cmdAddPost4.Tag = ""
            cmdAddPre5.Tag = ""
            cmdAddPost5.Tag = ""
            cmdAddPre6.Tag = ""
            cmdAddPost6.Tag = ""

            ' The time labels of all twelve slots are blanked in both copies.
            lblHoraPre1.Text = ""
            lblHoraPre2.Text = ""
            lblHoraPre3.Text = ""
            lblHoraPre4.Text = ""
            lblHoraPre5.Text = ""
            lblHoraPre6.Text = ""
            lblHoraPost1.Text = ""
            lblHoraPost2.Text = ""
            lblHoraPost3.Text = ""
            lblHoraPost4.Text = ""
            lblHoraPost5.Text = ""
            lblHoraPost6.Text = ""

            lblHoraPre1_a.Text = ""
            lblHoraPre2_a.Text = ""
            lblHoraPre3_a.Text = ""
            lblHoraPre4_a.Text = ""
            lblHoraPre5_a.Text = ""
            lblHoraPre6_a.Text = ""
            lblHoraPost1_a.Text = ""
            lblHoraPost2_a.Text = ""
            lblHoraPost3_a.Text = ""
            lblHoraPost4_a.Text = ""
            lblHoraPost5_a.Text = ""
            lblHoraPost6_a.Text = ""

            ' saveOK is reset only when everything is cleared. A single-slot clear leaves it as it
            ' was.
            saveOK = False
        Else
            ' Single-slot path: the same arrays as the full clear, but only at index ID. ID must
            ' be a valid index for these arrays, or the access fails before any control is
            ' touched.
            S1(ID) = 0
            L5(ID) = 0
            L4(ID) = 0
            L3(ID) = 0
            L2(ID) = 0
            L1(ID) = 0
            T12(ID) = 0
            T11(ID) = 0
            T10(ID) = 0
            T9(ID) = 0
            T8(ID) = 0
            T7(ID) = 0
            T6(ID) = 0
            T5(ID) = 0
            T4(ID) = 0
            T3(ID) = 0
            T2(ID) = 0
            T1(ID) = 0
            C7(ID) = 0
            C6(ID) = 0
            C5(ID) = 0
            C4(ID) = 0
            C3(ID) = 0
            C2(ID) = 0
            C1(ID) = 0
            Atlas(ID) = 0

            ' The _I entry for the chosen slot is cleared next, matching the plain array above.
            S1_I(ID) = 0
            L5_I(ID) = 0
            L4_I(ID) = 0
            L3_I(ID) = 0
            L2_I(ID) = 0
            L1_I(ID) = 0
            T12_I(ID) = 0
            T11_I(ID) = 0
            T10_I(ID) = 0
            T9_I(ID) = 0
            T8_I(ID) = 0
            T7_I(ID) = 0
            T6_I(ID) = 0
            T5_I(ID) = 0
            T4_I(ID) = 0
            T3_I(ID) = 0
            T2_I(ID) = 0
            T1_I(ID) = 0
            C7_I(ID) = 0
            C6_I(ID) = 0
            C5_I(ID) = 0
            C4_I(ID) = 0
            C3_I(ID) = 0
            C2_I(ID) = 0
            C1_I(ID) = 0
            Atlas_I(ID) = 0

            ' The _D entry for the chosen slot completes the set, so all three forms of every
            ' array hold 0 at ID.
            S1_D(ID) = 0
            L5_D(ID) = 0
            L4_D(ID) = 0
            L3_D(ID) = 0
            L2_D(ID) = 0
            L1_D(ID) = 0
            T12_D(ID) = 0
            T11_D(ID) = 0
            T10_D(ID) = 0
            T9_D(ID) = 0
            T8_D(ID) = 0
            T7_D(ID) = 0
            T6_D(ID) = 0
            T5_D(ID) = 0
            T4_D(ID) = 0
            T3_D(ID) = 0
            T2_D(ID) = 0
            T1_D(ID) = 0
            C7_D(ID) = 0
            C6_D(ID) = 0
            C5_D(ID) = 0
            C4_D(ID) = 0
            C3_D(ID) = 0
            C2_D(ID) = 0
            C1_D(ID) = 0
            Atlas_D(ID) = 0

            ' Maps the slot number to its controls: an even ID 2k is Pre(k+1) and an odd ID 2k+1
            ' is Post(k+1). For example, ID 7 = 2·3+1 selects the Post4 group. An ID outside 0 to
            ' 11 matches no branch, so no control is cleared.
            If ID = 0 Then
                lblHoraPre1.Text = ""
                cmdAddPre1.Tag = ""
                picPre1.Image = Nothing
                lblHoraPre1_a.Text = ""
                PicPre1_a.Image = Nothing
            ElseIf ID = 1 Then
                lblHoraPost1.Text = ""
                cmdAddPost1.Tag = ""
                picPost1.Image = Nothing
                lblHoraPost1_a.Text = ""
                PicPost1_a.Image = Nothing
            ElseIf ID = 2 Then
                lblHoraPre2.Text = ""
                cmdAddPre2.Tag = ""
                picPre2.Image = Nothing
                lblHoraPre2_a.Text = ""
                PicPre2_a.Image = Nothing
            ElseIf ID = 3 Then
                lblHoraPost2.Text = ""
                cmdAddPost2.Tag = ""
                picPost2.Image = Nothing
                lblHoraPost2_a.Text = ""
                PicPost2_a.Image = Nothing
            ElseIf ID = 4 Then
                lblHoraPre3.Text = ""
                cmdAddPre3.Tag = ""
                picPre3.Image = Nothing
                lblHoraPre3_a.Text = ""
                PicPre3_a.Image = Nothing
            ElseIf ID = 5 Then
                lblHoraPost3.Text = ""
                cmdAddPost3.Tag = ""
                picPost3.Image = Nothing
                lblHoraPost3_a.Text = ""
                PicPost3_a.Image = Nothing
            ElseIf ID = 6 Then
                lblHoraPre4.Text = ""
                cmdAddPre4.Tag = ""
                picPre4.Image = Nothing
                lblHoraPre4_a.Text = ""
                PicPre4_a.Image = Nothing
            ElseIf ID = 7 Then
                lblHoraPost4.Text = ""
                cmdAddPost4.Tag = ""
                picPost4.Image = Nothing
                lblHoraPost4_a.Text = ""
                PicPost4_a.Image = Nothing
            ElseIf ID = 8 Then
                lblHoraPre5.Text = ""
                cmdAddPre5.Tag = ""
                picPre5.Image = Nothing
                lblHoraPre5_a.Text = ""
                PicPre5_a.Image = Nothing
            ElseIf ID = 9 Then
                lblHoraPost5.Text = ""
                cmdAddPost5.Tag = ""
                picPost5.Image = Nothing
                lblHoraPost5_a.Text = ""
                PicPost5_a.Image = Nothing
            ElseIf ID = 10 Then
                lblHoraPre6.Text = ""
                cmdAddPre6.Tag = ""
                picPre6.Image = Nothing
                lblHoraPre6_a.Text = ""
                PicPre6_a.Image = Nothing
            ElseIf ID = 11 Then
                lblHoraPost6.Text = ""
                cmdAddPost6.Tag = ""
                picPost6.Image = Nothing
                lblHoraPost6_a.Text = ""
                PicPost6_a.Image = Nothing
            End If
        End If
        ' All twelve counters are zeroed whichever branch ran. Even a single-slot clear resets the
        ' counters of the other eleven slots.
        checkLineas_Pre1 = 0
        checkLineas_Pre2 = 0
        checkLineas_Pre3 = 0
        checkLineas_Pre4 = 0
        checkLineas_Pre5 = 0
        checkLineas_Pre6 = 0
        checkLineas_Post1 = 0
        checkLineas_Post2 = 0
        checkLineas_Post3 = 0
        checkLineas_Post4 = 0
        checkLineas_Post5 = 0
        checkLineas_Post6 = 0
    End Sub

    ''' <summary>
    ''' Copies the values currently stored in modFunctions into slot idSel of every array. The slot
    ''' gets whatever those fields hold at the moment of the call. No control, tag, label, saveOK or
    ''' checkLineas counter is changed here, so the display must be refreshed elsewhere.
    ''' </summary>
    Public Sub cargarObtenidos(ByVal idSel As Integer)
        ' The plain arrays take the dif…Obtenido fields, while the _I and _D arrays below take the
        ' matching …_I_Obtenido and …_D_Obtenido fields, level by level.
        S1(idSel) = modFunctions.difS1Obtenido
        L5(idSel) = modFunctions.difL5Obtenido
        L4(idSel) = modFunctions.difL4Obtenido
        L3(idSel) = modFunctions.difL3Obtenido
        L2(idSel) = modFunctions.difL2Obtenido
        L1(idSel) = modFunctions.difL1Obtenido
        T12(idSel) = modFunctions.difT12Obtenido
        T11(idSel) = modFunctions.difT11Obtenido
        T10(idSel) = modFunctions.difT10Obtenido
        T9(idSel) = modFunctions.difT9Obtenido
        T8(idSel) = modFunctions.difT8Obtenido
        T7(idSel) = modFunctions.difT7Obtenido
        T6(idSel) = modFunctions.difT6Obtenido
        T5(idSel) = modFunctions.difT5Obtenido
        T4(idSel) = modFunctions.difT4Obtenido
        T3(idSel) = modFunctions.difT3Obtenido
        T2(idSel) = modFunctions.difT2Obtenido
        T1(idSel) = modFunctions.difT1Obtenido
        C7(idSel) = modFunctions.difC7Obtenido
        C6(idSel) = modFunctions.difC6Obtenido
        C5(idSel) = modFunctions.difC5Obtenido
        C4(idSel) = modFunctions.difC4Obtenido
        C3(idSel) = modFunctions.difC3Obtenido
        C2(idSel) = modFunctions.difC2Obtenido
        C1(idSel) = modFunctions.difC1Obtenido
        Atlas(idSel) = modFunctions.difAtlasObtenido

        ' The _I values for the same slot come from the …_I_Obtenido fields, with each level
        ' written to the array of the same name.
        S1_I(idSel) = modFunctions.S1_I_Obtenido
        L5_I(idSel) = modFunctions.L5_I_Obtenido
        L4_I(idSel) = modFunctions.L4_I_Obtenido
        L3_I(idSel) = modFunctions.L3_I_Obtenido
        L2_I(idSel) = modFunctions.L2_I_Obtenido
        L1_I(idSel) = modFunctions.L1_I_Obtenido
        T12_I(idSel) = modFunctions.T12_I_Obtenido
        T11_I(idSel) = modFunctions.T11_I_Obtenido
        T10_I(idSel) = modFunctions.T10_I_Obtenido
        T9_I(idSel) = modFunctions.T9_I_Obtenido
        T8_I(idSel) = modFunctions.T8_I_Obtenido
        T7_I(idSel) = modFunctions.T7_I_Obtenido
        T6_I(idSel) = modFunctions.T6_I_Obtenido
        T5_I(idSel) = modFunctions.T5_I_Obtenido
        T4_I(idSel) = modFunctions.T4_I_Obtenido
        T3_I(idSel) = modFunctions.T3_I_Obtenido
        T2_I(idSel) = modFunctions.T2_I_Obtenido
        T1_I(idSel) = modFunctions.T1_I_Obtenido
        C7_I(idSel) = modFunctions.C7_I_Obtenido
        C6_I(idSel) = modFunctions.C6_I_Obtenido
        C5_I(idSel) = modFunctions.C5_I_Obtenido
        C4_I(idSel) = modFunctions.C4_I_Obtenido
        C3_I(idSel) = modFunctions.C3_I_Obtenido
        C2_I(idSel) = modFunctions.C2_I_Obtenido
        C1_I(idSel) = modFunctions.C1_I_Obtenido
        Atlas_I(idSel) = modFunctions.Atlas_I_Obtenido

        ' The _D values follow the same pattern, so after this call the slot holds a complete set
        ' of plain, _I and _D values.
        S1_D(idSel) = modFunctions.S1_D_Obtenido
        L5_D(idSel) = modFunctions.L5_D_Obtenido
        L4_D(idSel) = modFunctions.L4_D_Obtenido
        L3_D(idSel) = modFunctions.L3_D_Obtenido
        L2_D(idSel) = modFunctions.L2_D_Obtenido
        L1_D(idSel) = modFunctions.L1_D_Obtenido
        T12_D(idSel) = modFunctions.T12_D_Obtenido
        T11_D(idSel) = modFunctions.T11_D_Obtenido
        T10_D(idSel) = modFunctions.T10_D_Obtenido
        T9_D(idSel) = modFunctions.T9_D_Obtenido
        T8_D(idSel) = modFunctions.T8_D_Obtenido
        T7_D(idSel) = modFunctions.T7_D_Obtenido
        T6_D(idSel) = modFunctions.T6_D_Obtenido
        T5_D(idSel) = modFunctions.T5_D_Obtenido
        T4_D(idSel) = modFunctions.T4_D_Obtenido
        T3_D(idSel) = modFunctions.T3_D_Obtenido
        T2_D(idSel) = modFunctions.T2_D_Obtenido
        T1_D(idSel) = modFunctions.T1_D_Obtenido
        C7_D(idSel) = modFunctions.C7_D_Obtenido
        C6_D(idSel) = modFunctions.C6_D_Obtenido
        C5_D(idSel) = modFunctions.C5_D_Obtenido
        C4_D(idSel) = modFunctions.C4_D_Obtenido
        C3_D(idSel) = modFunctions.C3_D_Obtenido
        C2_D(idSel) = modFunctions.C2_D_Obtenido
        C1_D(idSel) = modFunctions.C1_D_Obtenido
        Atlas_D(idSel) = modFunctions.Atlas_D_Obtenido
    End Sub

    ''' <summary>
    ''' Reapplies every caption from My.Resources.Recurso. The resource class resolves each string
    ''' to the language it is set to use. The stored language value read here is used only to choose
    ''' which language menu item gets the check mark. The combo boxes are rebuilt in the current
    ''' language without losing their selections.
    ''' </summary>
    Sub aplicarIdioma()
        ' GetSetting reads the per-user application setting under the product name, section
        ' Config, key Idioma. When no value has been saved yet, it returns "es-AR".
        Dim MyLanguage As String = GetSetting(Application.ProductName, "Config", "Idioma", "es-AR")

        'ORGANO
        TabPage1.Text = My.Resources.Recurso.Organo
        'NERVIOSO
        TabPage2.Text = My.Resources.Recurso.Nervioso
        'ARCHIVO
        mnuFile.Text = My.Resources.Recurso.Archivo
        'OPCIONES
        mnuOptions.Text = My.Resources.Recurso.Opciones
        'HERRAMIENTAS
        mnuTools.Text = My.Resources.Recurso.Herramientas
        'ABRIR
        mnuOpen.Text = My.Resources.Recurso.Abrir
        'NUEVO PACIENTE
        mnuLimpiarCampos.Text = My.Resources.Recurso.Nuevo_Paciente
        ' The menu item and the button share the same resource string, so their captions always
        ' match.
        cmdLimpiarCampos.Text = My.Resources.Recurso.Nuevo_Paciente
        'SALIR
        mnuClose.Text = My.Resources.Recurso.Salir
        'REPORTE DE PACIENTES
        mnuReportePacientes.Text = My.Resources.Recurso.Reporte_De_Pacientes
        'Importar base de datos
        mnuImportDataBase.Text = My.Resources.Recurso.Importar_Base_De_Datos
        'SALIR
        mnuClose.Text = My.Resources.Recurso.Salir
        'IDIOMA
        mnuElegirIdioma.Text = My.Resources.Recurso.Idioma
        'Configurar puerto
        mnuConfigurarPuerto.Text = My.Resources.Recurso.SeleccionarPuerto
        'Profesional
        mnuProfesional.Text = My.Resources.Recurso.Profesional
        'Datos del paciente
        tabDatosPacientes.Text = My.Resources.Recurso.Datos_del_Paciente
        'Historia clinica
        tabHistoriaClinica.Text = My.Resources.Recurso.Historia_Clinica
        'Tratamientos
        tabTratamientos.Text = My.Resources.Recurso.Tratamientos
        'Escaneos
        tabEscaneos.Text = My.Resources.Recurso.Escaneos
        'Nombre
        lblNombre.Text = My.Resources.Recurso.Nombre
        'Dni
        lblDni.Text = My.Resources.Recurso.Dni
        'Sexo
        lblSexo.Text = My.Resources.Recurso.Sexo
        'Direccion
        lblDireccion.Text = My.Resources.Recurso.Direccion
        'Localidad
        lblLocalidad.Text = My.Resources.Recurso.Localidad
        'Provincia
        lblProvincia.Text = My.Resources.Recurso.Provincia
        'Telefono
        lblTelefono.Text = My.Resources.Recurso.Telefono
        'Email
        lblMail.Text = My.Resources.Recurso.Email
        'Fecha nacimiento
        lblFechaNacimiento.Text = My.Resources.Recurso.Fecha_Nacimiento
        'AÑOS
        lblEdad.Text = My.Resources.Recurso.Anos
        'Observaciones
        lblObservaciones.Text = My.Resources.Recurso.Observaciones
        'Guardar
        cmdNuevo.Text = My.Resources.Recurso.Guardar
        'Modificar
        cmdModificar.Text = My.Resources.Recurso.Modificar
        'Eliminar
        cmdEliminar.Text = My.Resources.Recurso.Eliminar
        'Fecha
        colFecha.Text = My.Resources.Recurso.Fecha
        'Tratamientos
        colTratamiento.Text = My.Resources.Recurso.Tratamientos
        'Escaneos
        colEscaneo.Text = My.Resources.Recurso.Escaneos
        'Guardar (tratamiento)
        cmdGuardarTratamiento.Text = My.Resources.Recurso.Guardar
        'Eliminar (tratamiento)
        cmdEliminarTratamiento.Text = My.Resources.Recurso.Eliminar
        'No asistió
        chkNoAsistio.Text = My.Resources.Recurso.No_Asiste
        'Observaciones
        lblObservacionesTratamiento.Text = My.Resources.Recurso.Observaciones
        'Escaneo de fosas
        cmdEscaneoFosas.Text = My.Resources.Recurso.Escaneo_fosas
        'Escaneo total
        cmdEscaneoTotal.Text = My.Resources.Recurso.Escaneo_total
        'Escaneo lumbar
        cmdEscaneoLumbar.Text = My.Resources.Recurso.Escaneo_lumnar
        'Escaneo cervical
        cmdEscaneoCervical.Text = My.Resources.Recurso.Escaneo_cervical
        'Neurocalometro
        cmdNeurocalometro.Text = "Neuro Cal"
        'Escaneo de fosas
        mnuEscaneoFosas.Text = My.Resources.Recurso.Escaneo_fosas
        'Escaneo total
        mnuEscaneoTotal.Text = My.Resources.Recurso.Escaneo_total
        'Escaneo lumbar
        mnuEscaneoLumbar.Text = My.Resources.Recurso.Escaneo_lumnar
        'Escaneo cervical
        mnuEscaneoCervical.Text = My.Resources.Recurso.Escaneo_cervical
        'Guardar
        cmdGuardarLecturas.Text = My.Resources.Recurso.Guardar
        'Reporte de pacientes
        mnuReportePacientes.Text = My.Resources.Recurso.Reporte_De_Pacientes
        'Estabilizar temperaturas
        mnuEstabilizarTemperaturas.Text = "Estabilizar temperaturas"
        'Ver grafico de lineas
        mnuGraficoLineas.Text = My.Resources.Recurso.Ver_grafico_lineas
        'mnuInstalarDriver
        mnuInstalarDriver.Text = My.Resources.Recurso.Instalar_Driver_Scanner

        ' Any value other than the three known codes falls back to the Spanish item. This only
        ' sets one item to checked and never unchecks the others, so a previously checked item
        ' stays checked unless it is cleared elsewhere.
        If MyLanguage = "es-AR" Then
            mnuIdiomaEspanol.Checked = True
        ElseIf MyLanguage = "en-US" Then
            mnuIdiomaIngles.Checked = True
        ElseIf MyLanguage = "pt-BR" Then
            mnuIdiomaPortugues.Checked = True
        Else
            mnuIdiomaEspanol.Checked = True
        End If
        ' The first status strip item gets the icon and a session-start text followed by Now. The
        ' time is taken again on each call and formatted with the current culture.
        StatusStrip.Items(0).Image = My.Resources.Male
        StatusStrip.Items(0).Text = My.Resources.Recurso.Inicio_De_Sesion & " " & Now
        ' The current index is saved before the items are cleared, because Clear drops the
        ' selection. Restoring it afterwards works only because the items are always added in the
        ' same order (male, then female). An index of -1, meaning nothing selected, is restored as
        ' no selection.
        Dim idx As Integer = cboSexo.SelectedIndex
        cboSexo.Items.Clear()

        cboSexo.Items.Add(My.Resources.Recurso.Masculino)
        cboSexo.Items.Add(My.Resources.Recurso.Femenino)
        cboSexo.SelectedIndex = idx

        ' Same rebuild pattern as the sex combo box: the saved index carries the selection across
        ' languages, so the order of the two treatment-type items must stay fixed.
        Dim idx2 As Integer = cboTipoTratamiento.SelectedIndex
        cboTipoTratamiento.Items.Clear()

        cboTipoTratamiento.Items.Add(My.Resources.Recurso.Ajustes)
        cboTipoTratamiento.Items.Add(My.Resources.Recurso.Listado)
        cboTipoTratamiento.SelectedIndex = idx2

        ' The button that removes the selected clinical history entry gets its localized caption
        ' last, after the combo boxes are rebuilt.
        cmdEliminarHC.Text = My.Resources.Recurso.Eliminar_Historia_Clinica_Seleccionada
    End Sub

End Class
