''' <summary>
''' Shows a pair of pre and post pictures side by side and prints them as a report. The resize
''' handler splits the form width between the two sides. The four check boxes work as switches where
''' checking one unchecks the others: each one calls its visualizar method to pick which picture
''' pair is visible. The print handler loads the professional and patient header from SQLite into a
''' one-row table with two images and passes it to a report form. Printing needs an open
''' frmPacientes to supply the patient id, and tipoLectura picks the report layout.
''' </summary>
Public Class frmLecturaSeleccionada

    Public nombrePaciente As String
    ''' <summary>
    ''' Read only when printing: the value "total" selects the full report, and any other value,
    ''' Nothing included, selects the short-graph report.
    ''' </summary>
    Public tipoLectura As String
    Private Sub frmLecturaSeleccionada_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Layout is recomputed only while the form is not minimized, so the pictures keep their
        ' last sizes until it is restored.
        If Me.WindowState <> FormWindowState.Minimized Then
            ' The Double quotient is rounded into an Integer. For a width of 1000, each picture
            ' becomes 464 wide, the pre side starts at 7, and the post side starts at 480.
            Dim anchoPanel As Integer = Me.Width / 2
            picPre1.Width = anchoPanel - 36
            picPost1.Width = anchoPanel - 36

            picPre1_Lineas.Width = anchoPanel - 36
            picPost1_Lineas.Width = anchoPanel - 36

            picPre1.Left = 7
            picPre1_Lineas.Left = 7
            picPost1.Left = anchoPanel - 20
            picPost1_Lineas.Left = anchoPanel - 20
            ' Aligns the label's right edge with the pre picture width, which is 464 for a
            ' 1000-wide form.
            lblHoraPre1.Left = anchoPanel - 36 - lblHoraPre1.Width
            lblInfoPost.Left = anchoPanel - 20
        End If
    End Sub

    Private Sub frmLecturaSeleccionada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkLineas.Text = My.Resources.Recurso.Ver_grafico_lineas
    End Sub

    Private Sub toolImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click

        Dim Dt As System.Data.DataTable
        Dt = New System.Data.DataTable
        ' The table gets one column per report field, and all of them are filled into the single
        ' row built below.
        Dt.Columns.Add("Nombre_Profesional", GetType(String))
        Dt.Columns.Add("Matricula", GetType(String))
        Dt.Columns.Add("Direccion_Profesional", GetType(String))
        Dt.Columns.Add("Email_Profesional", GetType(String))
        Dt.Columns.Add("Telefono_Profesional", GetType(String))

        Dt.Columns.Add("Nombre_Paciente", GetType(String))
        Dt.Columns.Add("DNI_Paciente", GetType(String))
        Dt.Columns.Add("Fecha_Nacimiento_Paciente", GetType(Date))
        Dt.Columns.Add("Edad_Paciente", GetType(Integer))

        Dt.Columns.Add("Imagen1", GetType(Byte()))
        Dt.Columns.Add("Imagen2", GetType(Byte()))

        Dim imagenConv1 As Byte()
        Dim imagenConv2 As Byte()
        ' Only chkLineas decides which pair prints. When the neuro, organ or vertebra view is
        ' shown, chkLineas is unchecked, so the plain white-background pair is printed.
        If chkLineas.Checked = False Then
            imagenConv1 = imageToBytes(Me.picPre1_Fondo_Blanco.Image)
            imagenConv2 = imageToBytes(Me.picPost1_Fondo_Blanco.Image)
        Else
            imagenConv1 = imageToBytes(Me.picPre1_Lineas_Fondo_Blanco.Image)
            imagenConv2 = imageToBytes(Me.picPost1_Lineas_Fondo_Blanco.Image)
        End If

        Dim Dr As DataRow
        Dr = Dt.NewRow
        ' The images are converted before the Try, so an error in imageToBytes is not shown by the
        ' message box below.
        Dr("Imagen1") = imagenConv1
        Dr("Imagen2") = imagenConv2
        Try
            'Datos profesional para encabezado
            Dim cn As New SQLite.SQLiteConnection(stringConexionSQL)
            ' The adapter opens and closes the connection itself during Fill, and only the first
            ' professional row is used.
            Dim da As New SQLite.SQLiteDataAdapter("SELECT * FROM Profesionales", cn)
            Dim result As New DataTable
            da.Fill(result)
            ' With no professional row, the header columns stay DBNull and the report is still
            ' built.
            If result.Rows.Count <> 0 Then
                Dr("Nombre_Profesional") = result.Rows(0)("Nombre")
                Dr("Matricula") = result.Rows(0)("Matricula")
                Dr("Direccion_Profesional") = result.Rows(0)("Direccion") & " - " & result.Rows(0)("Localidad") & " - " & result.Rows(0)("Provincia")
                Dr("Email_Profesional") = result.Rows(0)("Mail")
                Dr("Telefono_Profesional") = result.Rows(0)("Telefono")
            End If
            'Datos paciente para encabezado
            Dim cmdPaciente As New SQLite.SQLiteCommand("SELECT * FROM Pacientes WHERE ID = @id", cn)
            ' First throws if no frmPacientes is open; the Catch below then reports it and no
            ' report is shown.
            cmdPaciente.Parameters.AddWithValue("@id", Application.OpenForms.OfType(Of frmPacientes)().First().idPaciente)
            Dim daPaciente As New SQLite.SQLiteDataAdapter(cmdPaciente)
            result = New DataTable
            daPaciente.Fill(result)
            If result.Rows.Count <> 0 Then
                Dr("Nombre_Paciente") = result.Rows(0)("Nombre")
                Dr("DNI_Paciente") = result.Rows(0)("Dni")
                Dr("Fecha_Nacimiento_Paciente") = result.Rows(0)("Nacimiento")
                Dim edad As Integer
                ' In this age calculation, "MMdd" strings compare month and day as text. With
                ' today at "0310" and a birthday at "0615", the comparison "0310" < "0615" is
                ' true, so one is taken off the year count.
                Dim nacimiento As Date = CDate(result.Rows(0)("Nacimiento"))
                ' DateDiff by year counts calendar-year boundaries crossed, not birthdays, so one is
                ' taken off only while this year's birthday is still to come.
                edad = DateDiff(Microsoft.VisualBasic.DateInterval.Year, nacimiento, Now) - If(Now.ToString("MMdd") < nacimiento.ToString("MMdd"), 1, 0)
                ' A future birth date would give a negative age.
                If edad < 0 Then edad = 0
                Dr("Edad_Paciente") = edad
            End If

            ' The row is added only after both queries succeed, so an error in either one leaves
            ' no report.
            Dt.Rows.Add(Dr)

            Dim formReportes As New frmReportes
            If tipoLectura = "total" Then
                formReportes.reporteVistaPrevia(Dt)
            Else
                formReportes.reporteVistaPreviaGraficosCortos(Dt)
            End If


            ' Show is non-modal, so this form stays usable while the report is open.
            formReportes.Show()


        Catch ex As Exception
            ' Any error from the queries or the report setup becomes a warning box, and nothing is
            ' printed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Zero shows the plain pair and any other value shows the lines pair. Both branches hide the
    ''' three overlay pairs and uncheck the other boxes. That fires their handlers, which then make
    ''' no change because a box is still checked.
    ''' </summary>
    Sub visualizarGrafico(ByVal Lineas As Integer)
        If Lineas = 0 Then
            picPre1.Visible = True
            picPost1.Visible = True

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False
            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False

            ChkNeuro.Checked = False
            ChkOrganos.Checked = False
            ChkVertebras.Checked = False

        Else
            picPre1.Visible = False
            picPost1.Visible = False

            picPre1_Lineas.Visible = True
            picPost1_Lineas.Visible = True

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False

            ChkNeuro.Checked = False
            ChkOrganos.Checked = False
            ChkVertebras.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Zero brings back the plain pair with every overlay hidden, the same result as
    ''' visualizarGrafico with zero. Any other value shows only the neuro pair and unchecks the
    ''' other three boxes.
    ''' </summary>
    Sub visualizarNeuro(ByVal lineas As Integer)
        If lineas = 0 Then
            picPre1.Visible = True
            picPost1.Visible = True

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False
            chkLineas.Checked = False
            ChkOrganos.Checked = False
            ChkVertebras.Checked = False

        Else
            picPre1.Visible = False
            picPost1.Visible = False

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = True
            PicNeuroPost.Visible = True

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False

            chkLineas.Checked = False
            ChkOrganos.Checked = False
            ChkVertebras.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as visualizarNeuro, with the organ pair taking the neuro pair's
    ''' place when lineas is non-zero.
    ''' </summary>
    Sub visualizarOrganos(ByVal lineas As Integer)
        If lineas = 0 Then
            picPre1.Visible = True
            picPost1.Visible = True

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False
            chkLineas.Checked = False
            ChkNeuro.Checked = False
            ChkVertebras.Checked = False
        Else
            picPre1.Visible = False
            picPost1.Visible = False

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = True
            PicOrganosPost.Visible = True

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False
            chkLineas.Checked = False
            ChkNeuro.Checked = False
            ChkVertebras.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as visualizarNeuro, with the vertebra pair shown when lineas is
    ''' non-zero.
    ''' </summary>
    Sub visualizarVertebras(ByVal lineas As Integer)
        If lineas = 0 Then
            picPre1.Visible = True
            picPost1.Visible = True

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = False
            PicVertebrasPost.Visible = False
            chkLineas.Checked = False
            ChkNeuro.Checked = False
            ChkOrganos.Checked = False
        Else
            picPre1.Visible = False
            picPost1.Visible = False

            picPre1_Lineas.Visible = False
            picPost1_Lineas.Visible = False

            PicNeuroPre.Visible = False
            PicNeuroPost.Visible = False

            PicOrganosPre.Visible = False
            PicOrganosPost.Visible = False

            PicVertebrasPre.Visible = True
            PicVertebrasPost.Visible = True
            chkLineas.Checked = False
            ChkNeuro.Checked = False
            ChkOrganos.Checked = False
        End If
    End Sub


    ''' <summary>Whether any view box is checked; a box just unchecked is not.</summary>
    Private Function algunaVistaMarcada() As Boolean
        Return chkLineas.Checked OrElse ChkNeuro.Checked OrElse ChkOrganos.Checked OrElse ChkVertebras.Checked
    End Function

    Private Sub chkLineas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLineas.CheckedChanged
        ' Checked is a Boolean passed to an Integer parameter, so unchecked arrives as 0 and
        ' checked as -1; the visualizar methods treat any non-zero value as on. A box unchecked
        ' because another was checked leaves that one's view as it is.
        If chkLineas.Checked OrElse Not algunaVistaMarcada() Then visualizarGrafico(chkLineas.Checked)
    End Sub

    ''' <summary>
    ''' Checking ChkNeuro while ChkOrganos is on calls visualizarNeuro(-1), which unchecks
    ''' ChkOrganos. That box's handler sees ChkNeuro still checked and does nothing, so the neuro
    ''' pair stays visible.
    ''' </summary>
    Private Sub ChkNeuro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkNeuro.CheckedChanged
        If ChkNeuro.Checked OrElse Not algunaVistaMarcada() Then visualizarNeuro(ChkNeuro.Checked)
    End Sub

    Private Sub ChkOrganos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkOrganos.CheckedChanged
        ' Unchecking the only checked box leaves none marked, so visualizarOrganos runs with 0 and
        ' the plain pair returns.
        If ChkOrganos.Checked OrElse Not algunaVistaMarcada() Then visualizarOrganos(ChkOrganos.Checked)
    End Sub

    Private Sub ChkVertebras_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVertebras.CheckedChanged
        ' A CheckedChanged event fires only on a real change, so the unchecking done by the
        ' visualizar methods does not re-enter for boxes that were already off.
        If ChkVertebras.Checked OrElse Not algunaVistaMarcada() Then visualizarVertebras(ChkVertebras.Checked)
    End Sub

End Class
