' Imports an Access database into the application's SQLite database through a small form. cmdOpen
' lets the user pick a file, shows row counts from three source tables and enables cmdImportar.
' The import replaces the practitioners. For each source patient it then adds one patient row, one
' history row and one treatment row per source history, and the readings that belong to each
' history. Readings are converted through getValues, which returns a value and also leaves it in
' the shared DeltaT field that the caller reads next. Actualizando stays raised during the import,
' so FormClosing refuses to close the form while DoEvents keeps the UI responsive.
Imports System.Data.OleDb
Imports System.Data.SQLite

Public Class frmImportarBaseDatos

    ''' <summary>
    ''' Holds the last result of getValues, written as a side effect of every call. The import reads
    ''' it right after each call to split the value into an _I or _D column, so it only holds that
    ''' column's value until the next call.
    ''' </summary>
    Dim DeltaT As Double
    ''' <summary>
    ''' True while cmdImportar_Click is running. FormClosing cancels every close request while it is
    ''' set. The success path and each error handler reset it to False.
    ''' </summary>
    Dim Actualizando As Boolean

    ''' <summary>
    ''' Opens the chosen Access file, counts the rows in Pacientes, Dato_Lecturas and
    ''' Dato_Pacientes, and shows the three totals. The import button is enabled only when all three
    ''' counts succeed. A file that fails to open, or that lacks one of those tables, shows the
    ''' error in a message box and leaves the button as it was.
    ''' </summary>
    Private Sub abrirBaseAccess(ByVal rutaArchivo As String)
        ' Declared outside the Try so the Finally can close it even when the open or a query
        ' throws.
        Dim connection As OleDbConnection = Nothing
        Try
            ' The wait cursor is reset separately on the success path and in each handler, not in
            ' the Finally.
            Me.Cursor = Cursors.WaitCursor

            ' cmdImportar_Click builds an identical connection string, so any change to the
            ' provider or options here must be repeated there.
            Dim constring As String = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password=YOUR_DB_PASSWORD;", rutaArchivo)

            connection = New OleDbConnection(constring)
            ' The three commands share one open connection and run in sequence. Each ExecuteScalar
            ' result is converted implicitly to text for its label.
            Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM Pacientes", connection)

            connection.Open()
            lblTotal1.Text = cmd.ExecuteScalar
            cmd = New OleDbCommand("SELECT COUNT(*) FROM Dato_Lecturas", connection)
            lblTotal2.Text = cmd.ExecuteScalar
            cmd = New OleDbCommand("SELECT COUNT(*) FROM Dato_Pacientes", connection)
            lblTotal3.Text = cmd.ExecuteScalar
            connection.Close()

            ' Reached only after all three counts have succeeded.
            cmdImportar.Enabled = True

            Me.Cursor = Cursors.Default

        Catch ex As OleDbException
            ' Access-specific failures get a labelled message, and any other exception falls to
            ' the general handler below. Both restore the cursor because the reset on the success
            ' path was skipped.
            Me.Cursor = Cursors.Default
            MsgBox("Error Microsoft Access: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Runs on every path. Closing an OleDbConnection that is already closed has no effect,
            ' so the earlier Close on the success path does no harm.
            If connection IsNot Nothing Then connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing if the dialog is cancelled. Otherwise it resets the three totals to 0 before
    ''' opening, so the labels never keep counts from an earlier file if the new one fails to open.
    ''' </summary>
    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        If openDialog.ShowDialog = DialogResult.OK Then

            lblTotal1.Text = 0
            lblTotal2.Text = 0
            lblTotal3.Text = 0
            ' The path is kept in txtRuta because cmdImportar_Click reads the file location from
            ' this text box, not from the dialog.
            txtRuta.Text = openDialog.FileName

            ' The counts are loaded, and the import button enabled, only if this call succeeds.
            abrirBaseAccess(openDialog.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Runs the whole import. It deletes the existing practitioners and copies the Profesional
    ''' table. It then walks every source patient and, nested inside, that patient's histories and
    ''' their readings. Rows are inserted into SQLite one at a time, and ultimoID is called right
    ''' after each insert so the new key can serve as the foreign key of the child rows. Progress is
    ''' reported once per patient. Any exception stops the loops, restores the buttons and the flag,
    ''' and shows the error.
    ''' </summary>
    Private Sub cmdImportar_Click(sender As Object, e As EventArgs) Handles cmdImportar.Click
        ' The text box can be edited by hand after a file is opened, so the file is checked again
        ' before anything is deleted.
        If Not IO.File.Exists(txtRuta.Text) Then
            MsgBox("Error: File not exist", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If

        ' Answering No leaves both databases untouched. This is the last exit before the
        ' practitioners are deleted.
        If MsgBox(My.Resources.Recurso.Confirma_importar_base_de_datos, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.No Then Exit Sub

        ' Made before the Try, so every path below closes it in the Finally.
        Dim connSQLite As New SQLiteConnection(stringConexionSQL)
        Try

            ' Lets pending UI messages be processed before the controls are disabled and the long
            ' run starts.
            My.Application.DoEvents()
            ' Raised before any data is written, so a close request handled during the DoEvents
            ' calls below is cancelled by FormClosing.
            Actualizando = True

            ' Both buttons are disabled so the DoEvents calls inside the loops cannot start a
            ' second import or a new file selection.
            cmdOpen.Enabled = False
            cmdImportar.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' Uses the same connection format as abrirBaseAccess, built from the path in the text
            ' box.
            Dim constringAccess As String = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password=YOUR_DB_PASSWORD;", txtRuta.Text)

            ' This connection is never opened explicitly. Each OleDbDataAdapter.Fill opens it when
            ' it is closed and closes it again afterwards.
            Dim connAccess As New OleDbConnection(constringAccess)

            ' All practitioner rows are read into memory before any SQLite write.
            Dim adapterAccess As New OleDbDataAdapter("SELECT * FROM Profesional", connAccess)
            Dim dtAccess As New DataTable
            adapterAccess.Fill(dtAccess)

            ' The SQLite connection stays open for the whole import. The SQLite adapters below
            ' find it open and leave it open.
            connSQLite.Open()

            ' Removes every practitioner except one whose ID is 0, so the imported rows replace
            ' the current list instead of adding to it. No transaction wraps this delete or the
            ' inserts, so each statement takes effect as it runs.
            Dim sql As String = "DELETE FROM Profesionales WHERE ID <> 0"
            Dim cmd = New SQLiteCommand(sql, connSQLite)
            cmd.ExecuteNonQuery()

            For iNd = 0 To dtAccess.Rows.Count - 1
                ' Parameters are bound by name. Each text value goes through ToString, so a null
                ' source value is stored as an empty string. ImgSilueta is passed unconverted and
                ' stored in Silueta.
                sql = "INSERT INTO Profesionales(Nombre, Direccion, Localidad, Provincia, Telefono, Mail, Matricula, Especialidad, Silueta) VALUES(@Nombre, @Direccion, @Localidad, @Provincia, @Telefono, @Mail, @Matricula, @Especialidad, @Silueta)"
                cmd = New SQLiteCommand(sql, connSQLite)
                cmd.Parameters.AddWithValue("@Nombre", dtAccess.Rows(iNd).Item("Nombre").ToString())
                cmd.Parameters.AddWithValue("@Direccion", dtAccess.Rows(iNd).Item("Direccion").ToString())
                cmd.Parameters.AddWithValue("@Localidad", dtAccess.Rows(iNd).Item("Localidad").ToString())
                cmd.Parameters.AddWithValue("@Provincia", dtAccess.Rows(iNd).Item("Provincia").ToString())
                cmd.Parameters.AddWithValue("@Telefono", dtAccess.Rows(iNd).Item("Telefono").ToString())
                cmd.Parameters.AddWithValue("@Mail", dtAccess.Rows(iNd).Item("Mail").ToString())
                cmd.Parameters.AddWithValue("@Matricula", dtAccess.Rows(iNd).Item("Matricula").ToString())
                cmd.Parameters.AddWithValue("@Especialidad", dtAccess.Rows(iNd).Item("Especialidad").ToString())
                cmd.Parameters.AddWithValue("@Silueta", dtAccess.Rows(iNd).Item("ImgSilueta"))
                cmd.ExecuteNonQuery()
            Next

            ' The value ultimoID returns after the practitioner inserts becomes the single
            ' practitioner key given to every treatment row created below.
            Dim IDProfesional As Integer
            IDProfesional = ultimoID("Profesionales")

            My.Application.DoEvents()

            ' Reuses the same adapter variable and Access connection for the patient query.
            adapterAccess = New OleDbDataAdapter("SELECT * FROM Pacientes", connAccess)
            ' From here on dtAccess holds the source Pacientes rows, not practitioners.
            dtAccess = New DataTable
            adapterAccess.Fill(dtAccess)

            ' The command builder generates the INSERT from this SELECT, which is what lets
            ' daPacientes.Update write new rows. The Fill supplies the schema that NewRow uses.
            ' The existing patients it loads stay unchanged, so Update does not rewrite them.
            Dim daPacientes As New SQLiteDataAdapter("SELECT * FROM Pacientes", connSQLite)
            Dim cb As New SQLiteCommandBuilder(daPacientes)
            Dim tbPacientes As New DataTable()
            daPacientes.Fill(tbPacientes)

            ' Maximum is the source patient count and Value is set once per patient. The bar
            ' therefore advances per patient, however many histories or readings each one has.
            progImport.Minimum = 0
            progImport.Maximum = dtAccess.Rows.Count
            progImport.Visible = True

            My.Application.DoEvents()

            ' One pass per source patient. The SQLite patient row is written before its histories,
            ' so its new key exists when the child rows need it.
            For iNd = 0 To dtAccess.Rows.Count - 1
                My.Application.DoEvents()
                ' NewRow takes the columns of the filled SQLite table, so every column name
                ' assigned below must exist there or the assignment throws.
                Dim row As DataRow = tbPacientes.NewRow
                row.Item("Nombre") = dtAccess.Rows(iNd).Item("Nombre")
                ' Only the exact text MASCULINO maps to Masculino; any other value is stored as
                ' Femenino.
                If dtAccess.Rows(iNd).Item("Sexo") = "MASCULINO" Then
                    row.Item("Sexo") = "Masculino"
                Else
                    row.Item("Sexo") = "Femenino"
                End If
                ' Dni and Provincia take no source value and are stored as empty strings.
                row.Item("Dni") = ""
                ' The source date is turned into text with midnight appended, parsed with the
                ' current culture, and rewritten as yyyy-MM-dd HH:mm:ss text. Unlike the history
                ' and reading dates below, there is no IsDate check here. A birth date that cannot
                ' be parsed therefore throws, and the general handler ends the import.
                row.Item("Nacimiento") = Convert.ToDateTime(dtAccess.Rows(iNd).Item("Fecha_Nacimiento") & " 00:00:00").ToString("yyyy-MM-dd HH:mm:ss")
                row.Item("Direccion") = dtAccess.Rows(iNd).Item("Direccion")
                row.Item("Localidad") = dtAccess.Rows(iNd).Item("Localidad")
                row.Item("Provincia") = ""
                row.Item("Telefono") = dtAccess.Rows(iNd).Item("Telefono")
                ' ToString turns a null value into an empty string before the address is
                ' lowercased.
                row.Item("Mail") = LCase(dtAccess.Rows(iNd).Item("Mail").ToString())
                row.Item("Observaciones") = dtAccess.Rows(iNd).Item("Comentarios")

                tbPacientes.Rows.Add(row)
                ' Update runs after every added row so the row is in the database before ultimoID
                ' runs. After Update the row counts as unchanged, so each later call inserts only
                ' the newest row.
                daPacientes.Update(tbPacientes)

                Dim IDPaciente As Integer
                ' Kept as the patient key for every history, treatment and reading created for
                ' this source patient.
                IDPaciente = ultimoID("Pacientes")

                My.Application.DoEvents()

                ' OLE DB binds the ? placeholder by position, so the parameter name given below
                ' plays no part in matching. The value bound is the source patient's ID, not the
                ' new SQLite key.
                Dim adapterHC As New OleDbDataAdapter("SELECT * FROM Dato_Pacientes WHERE ID_Paciente = ?", connAccess)
                adapterHC.SelectCommand.Parameters.AddWithValue("@ID_Paciente", dtAccess.Rows(iNd).Item("ID"))
                Dim dtHC As New DataTable
                adapterHC.Fill(dtHC)

                ' A patient without histories goes straight to the progress update.
                If dtHC.Rows.Count <> 0 Then
                    ' Rebuilt for each patient. The Fill provides the schema behind NewRow, and
                    ' because the loaded rows are unchanged, Update writes only the rows added
                    ' here.
                    Dim daHC As New SQLiteDataAdapter("SELECT * FROM Historias_Clinicas", connSQLite)
                    Dim cbHC As New SQLiteCommandBuilder(daHC)
                    Dim tbHC As New DataTable()
                    daHC.Fill(tbHC)
                    ' Each source history yields its history row, then its treatment row, then its
                    ' readings, in that order. Each later row needs the key read back after the
                    ' earlier insert.
                    For iHC = 0 To dtHC.Rows.Count - 1
                        Dim rowHC As DataRow
                        rowHC = tbHC.NewRow
                        ' Links the history to the new SQLite patient key, not the source one.
                        rowHC.Item("ID_Paciente") = IDPaciente
                        ' Example: a source Fecha that reads 2005-04-12 becomes 2005-04-12
                        ' 00:00:00. If IsDate accepts it, the stored text is 2005-04-12 00:00:00.
                        ' Text that IsDate rejects gets the fixed fallback below.
                        If IsDate(dtHC.Rows(iHC).Item("Fecha") & " 00:00:00") Then
                            rowHC.Item("Fecha") = Convert.ToDateTime(dtHC.Rows(iHC).Item("Fecha") & " 00:00:00").ToString("yyyy-MM-dd HH:mm:ss")
                        Else
                            ' The fallback is stored as a DateTime value rather than formatted
                            ' text. The treatment row below copies whichever value ends up here.
                            rowHC.Item("Fecha") = Convert.ToDateTime("1999-01-01 00:00:00")
                        End If
                        ' Every imported history is stored with Bloqueado set to 1.
                        rowHC.Item("Bloqueado") = 1

                        tbHC.Rows.Add(rowHC)
                        ' Written at once so ultimoID on the next line can supply the history key.
                        daHC.Update(tbHC)

                        Dim IDHC As Integer
                        ' This history key is shared by the treatment row and by every reading of
                        ' this history.
                        IDHC = ultimoID("Historias_Clinicas")

                        My.Application.DoEvents()

                        ' One treatment row is created per history. It carries the history,
                        ' patient and practitioner keys.
                        Dim daTratamiento As New SQLiteDataAdapter("SELECT * FROM Tratamientos", connSQLite)
                        Dim cbTrat As New SQLiteCommandBuilder(daTratamiento)
                        Dim tbTratamientos As New DataTable()
                        daTratamiento.Fill(tbTratamientos)
                        Dim rowTratamiento As DataRow
                        rowTratamiento = tbTratamientos.NewRow
                        rowTratamiento.Item("ID_HC") = IDHC
                        rowTratamiento.Item("ID_Paciente") = IDPaciente
                        rowTratamiento.Item("ID_Profesional") = IDProfesional
                        ' ID_Tipo is fixed at 0 for every imported treatment.
                        rowTratamiento.Item("ID_Tipo") = 0
                        ' Uses the date already resolved for the history, fallback included, so
                        ' both rows carry the same date.
                        rowTratamiento.Item("Fecha") = rowHC.Item("Fecha")
                        ' The segment columns are copied by name from the source history row. Each
                        ' name must exist in both tables, or the read or write throws.
                        rowTratamiento.Item("OCC") = dtHC.Rows(iHC).Item("OCC")
                        rowTratamiento.Item("S") = dtHC.Rows(iHC).Item("S")
                        rowTratamiento.Item("I_I") = dtHC.Rows(iHC).Item("I_I")
                        rowTratamiento.Item("I_D") = dtHC.Rows(iHC).Item("I_D")
                        rowTratamiento.Item("L5") = dtHC.Rows(iHC).Item("L5")
                        rowTratamiento.Item("L4") = dtHC.Rows(iHC).Item("L4")
                        rowTratamiento.Item("L3") = dtHC.Rows(iHC).Item("L3")
                        rowTratamiento.Item("L2") = dtHC.Rows(iHC).Item("L2")
                        rowTratamiento.Item("L1") = dtHC.Rows(iHC).Item("L1")
                        rowTratamiento.Item("D12") = dtHC.Rows(iHC).Item("D12")
                        rowTratamiento.Item("D11") = dtHC.Rows(iHC).Item("D11")
                        rowTratamiento.Item("D10") = dtHC.Rows(iHC).Item("D10")
                        rowTratamiento.Item("D9") = dtHC.Rows(iHC).Item("D9")
                        rowTratamiento.Item("D8") = dtHC.Rows(iHC).Item("D8")
                        rowTratamiento.Item("D7") = dtHC.Rows(iHC).Item("D7")
                        rowTratamiento.Item("D6") = dtHC.Rows(iHC).Item("D6")
                        rowTratamiento.Item("D5") = dtHC.Rows(iHC).Item("D5")
                        rowTratamiento.Item("D4") = dtHC.Rows(iHC).Item("D4")
                        rowTratamiento.Item("D3") = dtHC.Rows(iHC).Item("D3")
                        rowTratamiento.Item("D2") = dtHC.Rows(iHC).Item("D2")
                        rowTratamiento.Item("D1") = dtHC.Rows(iHC).Item("D1")
                        rowTratamiento.Item("C7") = dtHC.Rows(iHC).Item("C7")
                        rowTratamiento.Item("C6") = dtHC.Rows(iHC).Item("C6")
                        rowTratamiento.Item("C5") = dtHC.Rows(iHC).Item("C5")
                        rowTratamiento.Item("C4") = dtHC.Rows(iHC).Item("C4")
                        rowTratamiento.Item("C3") = dtHC.Rows(iHC).Item("C3")
                        rowTratamiento.Item("C2") = dtHC.Rows(iHC).Item("C2")
                        rowTratamiento.Item("C1") = dtHC.Rows(iHC).Item("C1")
                        rowTratamiento.Item("Observaciones") = dtHC.Rows(iHC).Item("Observaciones")
                        rowTratamiento.Item("NoAsiste") = dtHC.Rows(iHC).Item("NoAsiste")
                        tbTratamientos.Rows.Add(rowTratamiento)
                        ' Written before the readings are fetched. No treatment key is read back,
                        ' because readings link only to the history and the patient.
                        daTratamiento.Update(tbTratamientos)

                        My.Application.DoEvents()

                        ' Readings are looked up by the source history ID, bound by position to
                        ' the ? placeholder.
                        Dim adapterLecturas As New OleDbDataAdapter("SELECT * FROM Dato_Lecturas WHERE ID_Consulta = ?", connAccess)
                        adapterLecturas.SelectCommand.Parameters.AddWithValue("@ID_Consulta", dtHC.Rows(iHC).Item("ID"))
                        Dim dtLecturas As New DataTable

                        adapterLecturas.Fill(dtLecturas)

                        If dtLecturas.Rows.Count <> 0 Then
                            ' As with histories, the Fill only provides the schema behind NewRow,
                            ' and Update sends only the rows added in this loop.
                            Dim daLecturas As New SQLiteDataAdapter("SELECT * FROM Lecturas", connSQLite)
                            Dim cbLect As New SQLiteCommandBuilder(daLecturas)
                            Dim tbLecturas As New DataTable()
                            daLecturas.Fill(tbLecturas)
                            ' ID_Orden uses the loop index over all fetched readings, so skipped
                            ' readings leave gaps. If the second of three readings has a null
                            ' Tipo, the stored orders are 0 and 2.
                            For iLect = 0 To dtLecturas.Rows.Count - 1
                                ' A reading with a null Tipo is skipped entirely, and no row is
                                ' written for it.
                                If Not IsDBNull(dtLecturas.Rows(iLect).Item("Tipo")) Then
                                    Dim rowLecturas As DataRow
                                    rowLecturas = tbLecturas.NewRow

                                    ' Readings link to the new history and patient keys only.
                                    rowLecturas.Item("ID_HC") = IDHC
                                    rowLecturas.Item("ID_Paciente") = IDPaciente
                                    rowLecturas.Item("ID_Orden") = iLect
                                    ' The date and time columns are joined with a space before
                                    ' parsing. For example, 2005-04-12 and 10:30 give the text
                                    ' 2005-04-12 10:30:00. If IsDate rejects the combination, the
                                    ' fixed fallback is used.
                                    If IsDate(dtLecturas.Rows(iLect).Item("Fecha") & " " & dtLecturas.Rows(iLect).Item("Hora")) Then
                                        rowLecturas.Item("Fecha") = Convert.ToDateTime(dtLecturas.Rows(iLect).Item("Fecha") & " " & dtLecturas.Rows(iLect).Item("Hora")).ToString("yyyy-MM-dd HH:mm:ss")
                                    Else
                                        rowLecturas.Item("Fecha") = Convert.ToDateTime("1999-01-01 00:00:00")
                                    End If

                                    ' Tipo 87 is labelled fosas. Its two values are read straight
                                    ' from the source rather than through getValues, so DeltaT is
                                    ' not touched in this branch.
                                    If dtLecturas.Rows(iLect).Item("Tipo") = "87" Then
                                        rowLecturas.Item("Tipo") = "fosas"
                                        Dim Valor_izq As Double
                                        Dim Valor_der As Double

                                        ' Each value is the first three characters of the source
                                        ' text, converted to a number and divided by 10, so a
                                        ' Valor02 of 364 gives 36.4. Text whose first three
                                        ' characters are not numeric throws and stops the import.
                                        Valor_izq = Mid(dtLecturas.Rows(iLect).Item("Valor02"), 1, 3)
                                        Valor_der = Mid(dtLecturas.Rows(iLect).Item("Valor26"), 1, 3)
                                        Valor_izq = Valor_izq / 10
                                        Valor_der = Valor_der / 10

                                        ' The left value goes to S1 and the right value to L5.
                                        ' Every other column in this branch, _I and _D included,
                                        ' is set to zero.
                                        rowLecturas.Item("S1") = Valor_izq
                                        rowLecturas.Item("L5") = Valor_der
                                        rowLecturas.Item("L4") = 0
                                        rowLecturas.Item("L3") = 0
                                        rowLecturas.Item("L2") = 0
                                        rowLecturas.Item("L1") = 0
                                        rowLecturas.Item("T12") = 0
                                        rowLecturas.Item("T11") = 0
                                        rowLecturas.Item("T10") = 0
                                        rowLecturas.Item("T9") = 0
                                        rowLecturas.Item("T8") = 0
                                        rowLecturas.Item("T7") = 0
                                        rowLecturas.Item("T6") = 0
                                        rowLecturas.Item("T5") = 0
                                        rowLecturas.Item("T4") = 0
                                        rowLecturas.Item("T3") = 0
                                        rowLecturas.Item("T2") = 0
                                        rowLecturas.Item("T1") = 0
                                        rowLecturas.Item("C7") = 0
                                        rowLecturas.Item("C6") = 0
                                        rowLecturas.Item("C5") = 0
                                        rowLecturas.Item("C4") = 0
                                        rowLecturas.Item("C3") = 0
                                        rowLecturas.Item("C2") = 0
                                        rowLecturas.Item("C1") = 0
                                        rowLecturas.Item("Atlas") = 0

                                        rowLecturas.Item("S1_I") = 0
                                        rowLecturas.Item("L5_I") = 0
                                        rowLecturas.Item("L4_I") = 0
                                        rowLecturas.Item("L3_I") = 0
                                        rowLecturas.Item("L2_I") = 0
                                        rowLecturas.Item("L1_I") = 0
                                        rowLecturas.Item("T12_I") = 0
                                        rowLecturas.Item("T11_I") = 0
                                        rowLecturas.Item("T10_I") = 0
                                        rowLecturas.Item("T9_I") = 0
                                        rowLecturas.Item("T8_I") = 0
                                        rowLecturas.Item("T7_I") = 0
                                        rowLecturas.Item("T6_I") = 0
                                        rowLecturas.Item("T5_I") = 0
                                        rowLecturas.Item("T4_I") = 0
                                        rowLecturas.Item("T3_I") = 0
                                        rowLecturas.Item("T2_I") = 0
                                        rowLecturas.Item("T1_I") = 0
                                        rowLecturas.Item("C7_I") = 0
                                        rowLecturas.Item("C6_I") = 0
                                        rowLecturas.Item("C5_I") = 0
                                        rowLecturas.Item("C4_I") = 0
                                        rowLecturas.Item("C3_I") = 0
                                        rowLecturas.Item("C2_I") = 0
                                        rowLecturas.Item("C1_I") = 0
                                        rowLecturas.Item("Atlas_I") = 0

                                        rowLecturas.Item("S1_D") = 0
                                        rowLecturas.Item("L5_D") = 0
                                        rowLecturas.Item("L4_D") = 0
                                        rowLecturas.Item("L3_D") = 0
                                        rowLecturas.Item("L2_D") = 0
                                        rowLecturas.Item("L1_D") = 0
                                        rowLecturas.Item("T12_D") = 0
                                        rowLecturas.Item("T11_D") = 0
                                        rowLecturas.Item("T10_D") = 0
                                        rowLecturas.Item("T9_D") = 0
                                        rowLecturas.Item("T8_D") = 0
                                        rowLecturas.Item("T7_D") = 0
                                        rowLecturas.Item("T6_D") = 0
                                        rowLecturas.Item("T5_D") = 0
                                        rowLecturas.Item("T4_D") = 0
                                        rowLecturas.Item("T3_D") = 0
                                        rowLecturas.Item("T2_D") = 0
                                        rowLecturas.Item("T1_D") = 0
                                        rowLecturas.Item("C7_D") = 0
                                        rowLecturas.Item("C6_D") = 0
                                        rowLecturas.Item("C5_D") = 0
                                        rowLecturas.Item("C4_D") = 0
                                        rowLecturas.Item("C4_D") = 0
                                        rowLecturas.Item("C3_D") = 0
                                        rowLecturas.Item("C2_D") = 0
                                        rowLecturas.Item("C1_D") = 0
                                        rowLecturas.Item("Atlas_D") = 0

                                    ElseIf dtLecturas.Rows(iLect).Item("Tipo") = "115" Then

                                        ' Tipo 115 is labelled cervical. Its lumbar and thoracic
                                        ' columns and their _I and _D parts are zeroed, and only
                                        ' the C columns and Atlas are computed.
                                        rowLecturas.Item("Tipo") = "cervical"
                                        rowLecturas.Item("S1") = 0
                                        rowLecturas.Item("L5") = 0
                                        rowLecturas.Item("L4") = 0
                                        rowLecturas.Item("L3") = 0
                                        rowLecturas.Item("L2") = 0
                                        rowLecturas.Item("L1") = 0
                                        rowLecturas.Item("T12") = 0
                                        rowLecturas.Item("T11") = 0
                                        rowLecturas.Item("T10") = 0
                                        rowLecturas.Item("T9") = 0
                                        rowLecturas.Item("T8") = 0
                                        rowLecturas.Item("T7") = 0
                                        rowLecturas.Item("T6") = 0
                                        rowLecturas.Item("T5") = 0
                                        rowLecturas.Item("T4") = 0
                                        rowLecturas.Item("T3") = 0
                                        rowLecturas.Item("T2") = 0
                                        rowLecturas.Item("T1") = 0
                                        rowLecturas.Item("S1_I") = 0
                                        rowLecturas.Item("L5_I") = 0
                                        rowLecturas.Item("L4_I") = 0
                                        rowLecturas.Item("L3_I") = 0
                                        rowLecturas.Item("L2_I") = 0
                                        rowLecturas.Item("L1_I") = 0
                                        rowLecturas.Item("T12_I") = 0
                                        rowLecturas.Item("T11_I") = 0
                                        rowLecturas.Item("T10_I") = 0
                                        rowLecturas.Item("T9_I") = 0
                                        rowLecturas.Item("T8_I") = 0
                                        rowLecturas.Item("T7_I") = 0
                                        rowLecturas.Item("T6_I") = 0
                                        rowLecturas.Item("T5_I") = 0
                                        rowLecturas.Item("T4_I") = 0
                                        rowLecturas.Item("T3_I") = 0
                                        rowLecturas.Item("T2_I") = 0
                                        rowLecturas.Item("T1_I") = 0
                                        rowLecturas.Item("S1_D") = 0
                                        rowLecturas.Item("L5_D") = 0
                                        rowLecturas.Item("L4_D") = 0
                                        rowLecturas.Item("L3_D") = 0
                                        rowLecturas.Item("L2_D") = 0
                                        rowLecturas.Item("L1_D") = 0
                                        rowLecturas.Item("T12_D") = 0
                                        rowLecturas.Item("T11_D") = 0
                                        rowLecturas.Item("T10_D") = 0
                                        rowLecturas.Item("T9_D") = 0
                                        rowLecturas.Item("T8_D") = 0
                                        rowLecturas.Item("T7_D") = 0
                                        rowLecturas.Item("T6_D") = 0
                                        rowLecturas.Item("T5_D") = 0
                                        rowLecturas.Item("T4_D") = 0
                                        rowLecturas.Item("T3_D") = 0
                                        rowLecturas.Item("T2_D") = 0
                                        rowLecturas.Item("T1_D") = 0
                                        ' Each computed column is followed by a sign split of
                                        ' DeltaT, which getValues has just set to that same value.
                                        ' The split depends on coming directly after its own
                                        ' getValues call. The cervical pairs run from Valor01 with
                                        ' Valor25 up to Valor07 with Valor31, a fixed offset of
                                        ' 24.
                                        rowLecturas.Item("C7") = getValues(dtLecturas.Rows(iLect).Item("Valor01"), dtLecturas.Rows(iLect).Item("Valor25"))

                                        ' A non-negative value goes to the _I column and a
                                        ' negative one to the _D column with its sign kept, and
                                        ' the other column gets 0. With DeltaT 0.2556, C7_I is
                                        ' 0.2556 and C7_D is 0. With DeltaT -0.1, C7_I is 0 and
                                        ' C7_D is -0.1.
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C7_I") = DeltaT
                                            rowLecturas.Item("C7_D") = 0
                                        Else
                                            rowLecturas.Item("C7_I") = 0
                                            rowLecturas.Item("C7_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C6") = getValues(dtLecturas.Rows(iLect).Item("Valor02"), dtLecturas.Rows(iLect).Item("Valor26"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C6_I") = DeltaT
                                            rowLecturas.Item("C6_D") = 0
                                        Else
                                            rowLecturas.Item("C6_I") = 0
                                            rowLecturas.Item("C6_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C5") = getValues(dtLecturas.Rows(iLect).Item("Valor03"), dtLecturas.Rows(iLect).Item("Valor27"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C5_I") = DeltaT
                                            rowLecturas.Item("C5_D") = 0
                                        Else
                                            rowLecturas.Item("C5_I") = 0
                                            rowLecturas.Item("C5_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C4") = getValues(dtLecturas.Rows(iLect).Item("Valor04"), dtLecturas.Rows(iLect).Item("Valor28"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C4_I") = DeltaT
                                            rowLecturas.Item("C4_D") = 0
                                        Else
                                            rowLecturas.Item("C4_I") = 0
                                            rowLecturas.Item("C4_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C3") = getValues(dtLecturas.Rows(iLect).Item("Valor05"), dtLecturas.Rows(iLect).Item("Valor29"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C3_I") = DeltaT
                                            rowLecturas.Item("C3_D") = 0
                                        Else
                                            rowLecturas.Item("C3_I") = 0
                                            rowLecturas.Item("C3_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C2") = getValues(dtLecturas.Rows(iLect).Item("Valor06"), dtLecturas.Rows(iLect).Item("Valor30"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C2_I") = DeltaT
                                            rowLecturas.Item("C2_D") = 0
                                        Else
                                            rowLecturas.Item("C2_I") = 0
                                            rowLecturas.Item("C2_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C1") = getValues(dtLecturas.Rows(iLect).Item("Valor07"), dtLecturas.Rows(iLect).Item("Valor31"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C1_I") = DeltaT
                                            rowLecturas.Item("C1_D") = 0
                                        Else
                                            rowLecturas.Item("C1_I") = 0
                                            rowLecturas.Item("C1_D") = DeltaT
                                        End If
                                        rowLecturas.Item("Atlas") = getValues(dtLecturas.Rows(iLect).Item("Valor07"), dtLecturas.Rows(iLect).Item("Valor31"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("Atlas_I") = DeltaT
                                            rowLecturas.Item("Atlas_D") = 0
                                        Else
                                            rowLecturas.Item("Atlas_I") = 0
                                            rowLecturas.Item("Atlas_D") = DeltaT
                                        End If

                                    Else
                                        ' Tipo 175 is labelled lumbar and 215 total. Any other
                                        ' non-null code also lands in this branch: Tipo is left
                                        ' unassigned, but every column is still computed.
                                        If dtLecturas.Rows(iLect).Item("Tipo") = "175" Then
                                            rowLecturas.Item("Tipo") = "lumbar"
                                        ElseIf dtLecturas.Rows(iLect).Item("Tipo") = "215" Then
                                            rowLecturas.Item("Tipo") = "total"
                                        End If
                                        ' In this branch each of the 24 pairs matches a ValorNN
                                        ' with the Valor 24 places later, up to Valor24 with
                                        ' Valor48, moving from S1 up to Atlas. Each pair is
                                        ' followed by the same DeltaT sign split.
                                        rowLecturas.Item("S1") = getValues(dtLecturas.Rows(iLect).Item("Valor01"), dtLecturas.Rows(iLect).Item("Valor25"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("S1_I") = DeltaT
                                            rowLecturas.Item("S1_D") = 0
                                        Else
                                            rowLecturas.Item("S1_I") = 0
                                            rowLecturas.Item("S1_D") = DeltaT
                                        End If
                                        rowLecturas.Item("L5") = getValues(dtLecturas.Rows(iLect).Item("Valor01"), dtLecturas.Rows(iLect).Item("Valor25"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("L5_I") = DeltaT
                                            rowLecturas.Item("L5_D") = 0
                                        Else
                                            rowLecturas.Item("L5_I") = 0
                                            rowLecturas.Item("L5_D") = DeltaT
                                        End If
                                        rowLecturas.Item("L4") = getValues(dtLecturas.Rows(iLect).Item("Valor02"), dtLecturas.Rows(iLect).Item("Valor26"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("L4_I") = DeltaT
                                            rowLecturas.Item("L4_D") = 0
                                        Else
                                            rowLecturas.Item("L4_I") = 0
                                            rowLecturas.Item("L4_D") = DeltaT
                                        End If
                                        rowLecturas.Item("L3") = getValues(dtLecturas.Rows(iLect).Item("Valor03"), dtLecturas.Rows(iLect).Item("Valor27"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("L3_I") = DeltaT
                                            rowLecturas.Item("L3_D") = 0
                                        Else
                                            rowLecturas.Item("L3_I") = 0
                                            rowLecturas.Item("L3_D") = DeltaT
                                        End If
                                        rowLecturas.Item("L2") = getValues(dtLecturas.Rows(iLect).Item("Valor04"), dtLecturas.Rows(iLect).Item("Valor28"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("L2_I") = DeltaT
                                            rowLecturas.Item("L2_D") = 0
                                        Else
                                            rowLecturas.Item("L2_I") = 0
                                            rowLecturas.Item("L2_D") = DeltaT
                                        End If
                                        rowLecturas.Item("L1") = getValues(dtLecturas.Rows(iLect).Item("Valor05"), dtLecturas.Rows(iLect).Item("Valor29"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("L1_I") = DeltaT
                                            rowLecturas.Item("L1_D") = 0
                                        Else
                                            rowLecturas.Item("L1_I") = 0
                                            rowLecturas.Item("L1_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T12") = getValues(dtLecturas.Rows(iLect).Item("Valor06"), dtLecturas.Rows(iLect).Item("Valor30"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T12_I") = DeltaT
                                            rowLecturas.Item("T12_D") = 0
                                        Else
                                            rowLecturas.Item("T12_I") = 0
                                            rowLecturas.Item("T12_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T11") = getValues(dtLecturas.Rows(iLect).Item("Valor07"), dtLecturas.Rows(iLect).Item("Valor31"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T11_I") = DeltaT
                                            rowLecturas.Item("T11_D") = 0
                                        Else
                                            rowLecturas.Item("T11_I") = 0
                                            rowLecturas.Item("T11_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T10") = getValues(dtLecturas.Rows(iLect).Item("Valor08"), dtLecturas.Rows(iLect).Item("Valor32"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T10_I") = DeltaT
                                            rowLecturas.Item("T10_D") = 0
                                        Else
                                            rowLecturas.Item("T10_I") = 0
                                            rowLecturas.Item("T10_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T9") = getValues(dtLecturas.Rows(iLect).Item("Valor09"), dtLecturas.Rows(iLect).Item("Valor33"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T9_I") = DeltaT
                                            rowLecturas.Item("T9_D") = 0
                                        Else
                                            rowLecturas.Item("T9_I") = 0
                                            rowLecturas.Item("T9_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T8") = getValues(dtLecturas.Rows(iLect).Item("Valor10"), dtLecturas.Rows(iLect).Item("Valor34"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T8_I") = DeltaT
                                            rowLecturas.Item("T8_D") = 0
                                        Else
                                            rowLecturas.Item("T8_I") = 0
                                            rowLecturas.Item("T8_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T7") = getValues(dtLecturas.Rows(iLect).Item("Valor11"), dtLecturas.Rows(iLect).Item("Valor35"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T7_I") = DeltaT
                                            rowLecturas.Item("T7_D") = 0
                                        Else
                                            rowLecturas.Item("T7_I") = 0
                                            rowLecturas.Item("T7_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T6") = getValues(dtLecturas.Rows(iLect).Item("Valor12"), dtLecturas.Rows(iLect).Item("Valor36"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T6_I") = DeltaT
                                            rowLecturas.Item("T6_D") = 0
                                        Else
                                            rowLecturas.Item("T6_I") = 0
                                            rowLecturas.Item("T6_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T5") = getValues(dtLecturas.Rows(iLect).Item("Valor13"), dtLecturas.Rows(iLect).Item("Valor37"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T5_I") = DeltaT
                                            rowLecturas.Item("T5_D") = 0
                                        Else
                                            rowLecturas.Item("T5_I") = 0
                                            rowLecturas.Item("T5_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T4") = getValues(dtLecturas.Rows(iLect).Item("Valor14"), dtLecturas.Rows(iLect).Item("Valor38"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T4_I") = DeltaT
                                            rowLecturas.Item("T4_D") = 0
                                        Else
                                            rowLecturas.Item("T4_I") = 0
                                            rowLecturas.Item("T4_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T3") = getValues(dtLecturas.Rows(iLect).Item("Valor15"), dtLecturas.Rows(iLect).Item("Valor39"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T3_I") = DeltaT
                                            rowLecturas.Item("T3_D") = 0
                                        Else
                                            rowLecturas.Item("T3_I") = 0
                                            rowLecturas.Item("T3_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T2") = getValues(dtLecturas.Rows(iLect).Item("Valor16"), dtLecturas.Rows(iLect).Item("Valor40"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T2_I") = DeltaT
                                            rowLecturas.Item("T2_D") = 0
                                        Else
                                            rowLecturas.Item("T2_I") = 0
                                            rowLecturas.Item("T2_D") = DeltaT
                                        End If
                                        rowLecturas.Item("T1") = getValues(dtLecturas.Rows(iLect).Item("Valor17"), dtLecturas.Rows(iLect).Item("Valor41"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("T1_I") = DeltaT
                                            rowLecturas.Item("T1_D") = 0
                                        Else
                                            rowLecturas.Item("T1_I") = 0
                                            rowLecturas.Item("T1_D") = DeltaT
                                        End If
                                        ' The C columns continue the same offset-24 pairing,
                                        ' starting with Valor18 and Valor42.
                                        rowLecturas.Item("C7") = getValues(dtLecturas.Rows(iLect).Item("Valor18"), dtLecturas.Rows(iLect).Item("Valor42"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C7_I") = DeltaT
                                            rowLecturas.Item("C7_D") = 0
                                        Else
                                            rowLecturas.Item("C7_I") = 0
                                            rowLecturas.Item("C7_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C6") = getValues(dtLecturas.Rows(iLect).Item("Valor19"), dtLecturas.Rows(iLect).Item("Valor43"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C6_I") = DeltaT
                                            rowLecturas.Item("C6_D") = 0
                                        Else
                                            rowLecturas.Item("C6_I") = 0
                                            rowLecturas.Item("C6_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C5") = getValues(dtLecturas.Rows(iLect).Item("Valor20"), dtLecturas.Rows(iLect).Item("Valor44"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C5_I") = DeltaT
                                            rowLecturas.Item("C5_D") = 0
                                        Else
                                            rowLecturas.Item("C5_I") = 0
                                            rowLecturas.Item("C5_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C4") = getValues(dtLecturas.Rows(iLect).Item("Valor21"), dtLecturas.Rows(iLect).Item("Valor45"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C4_I") = DeltaT
                                            rowLecturas.Item("C4_D") = 0
                                        Else
                                            rowLecturas.Item("C4_I") = 0
                                            rowLecturas.Item("C4_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C3") = getValues(dtLecturas.Rows(iLect).Item("Valor22"), dtLecturas.Rows(iLect).Item("Valor46"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C3_I") = DeltaT
                                            rowLecturas.Item("C3_D") = 0
                                        Else
                                            rowLecturas.Item("C3_I") = 0
                                            rowLecturas.Item("C3_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C2") = getValues(dtLecturas.Rows(iLect).Item("Valor23"), dtLecturas.Rows(iLect).Item("Valor47"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C2_I") = DeltaT
                                            rowLecturas.Item("C2_D") = 0
                                        Else
                                            rowLecturas.Item("C2_I") = 0
                                            rowLecturas.Item("C2_D") = DeltaT
                                        End If
                                        rowLecturas.Item("C1") = getValues(dtLecturas.Rows(iLect).Item("Valor24"), dtLecturas.Rows(iLect).Item("Valor48"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("C1_I") = DeltaT
                                            rowLecturas.Item("C1_D") = 0
                                        Else
                                            rowLecturas.Item("C1_I") = 0
                                            rowLecturas.Item("C1_D") = DeltaT
                                        End If
                                        rowLecturas.Item("Atlas") = getValues(dtLecturas.Rows(iLect).Item("Valor24"), dtLecturas.Rows(iLect).Item("Valor48"))
                                        If DeltaT >= 0 Then
                                            rowLecturas.Item("Atlas_I") = DeltaT
                                            rowLecturas.Item("Atlas_D") = 0
                                        Else
                                            rowLecturas.Item("Atlas_I") = 0
                                            rowLecturas.Item("Atlas_D") = DeltaT
                                        End If

                                    End If

                                    ' Only readings that passed the null Tipo check reach here,
                                    ' and Update writes the new reading at once.
                                    tbLecturas.Rows.Add(rowLecturas)
                                    daLecturas.Update(tbLecturas)

                                End If

                                ' Runs once per fetched reading, skipped ones included.
                                My.Application.DoEvents()

                            Next

                        End If

                        My.Application.DoEvents()

                    Next
                End If

                My.Application.DoEvents()
                ' Set after the patient's histories and readings are written. The last pass sets
                ' it to the count minus one, and the line after the loop fills the bar.
                progImport.Value = iNd

            Next

            progImport.Value = progImport.Maximum

            My.Application.DoEvents()

            ' Both connections are closed before the UI is restored. The Finally closes the SQLite
            ' one again, which has no further effect.
            connSQLite.Close()
            connAccess.Close()

            progImport.Visible = False
            ' Cleared before DialogResult is set below; otherwise FormClosing would cancel the
            ' close that DialogResult triggers.
            Actualizando = False
            cmdOpen.Enabled = True
            cmdImportar.Enabled = True

            My.Application.DoEvents()

            Me.Cursor = Cursors.Default

            MsgBox(My.Resources.Recurso.La_base_de_datos_fue_registrada_correctamente, MsgBoxStyle.Information, Application.ProductName)
            ' On a form shown with ShowDialog, this closes the form and returns OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As OleDbException
            ' Each handler repeats the cleanup of the success path so the form can be closed and
            ' another attempt started. Rows written before the error stay in SQLite.
            progImport.Visible = False
            Actualizando = False
            cmdOpen.Enabled = True
            cmdImportar.Enabled = True
            Me.Cursor = Cursors.Default
            MsgBox("Error Microsoft Access: " & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Catch ex As SQLiteException
            progImport.Visible = False
            Actualizando = False
            cmdOpen.Enabled = True
            cmdImportar.Enabled = True
            Me.Cursor = Cursors.Default
            MsgBox("Error SQLite: " & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Catch ex As Exception
            progImport.Visible = False
            Actualizando = False
            cmdOpen.Enabled = True
            cmdImportar.Enabled = True
            Me.Cursor = Cursors.Default
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Finally
            ' Runs on every path, success included, because the SQLite connection was created
            ' before the Try.
            connSQLite.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Takes the first three characters of each reading and converts them to numbers. It returns
    ''' ((left - right) - 2) / 90 and also stores the result in DeltaT for the caller's sign split.
    ''' Text shorter than three characters is used whole, and a non-numeric start throws.
    ''' </summary>
    Private Function getValues(ByVal ValorIZQ As String, ByVal ValorDER As String) As Double
        Dim I As Double
        Dim D As Double
        Dim K As Double

        I = Mid(ValorIZQ, 1, 3)
        D = Mid(ValorDER, 1, 3)

        ' Example: left 345 and right 320 give (25 - 2) / 90, about 0.2556. Equal readings give -2
        ' / 90, about -0.0222, so the result is negative unless left exceeds right by at least 2.
        K = ((I - D) - 2) / 90

        ' cmdImportar_Click relies on this side effect and reads DeltaT right after each call.
        DeltaT = K

        getValues = K
    End Function

    ''' <summary>
    ''' Refuses every close request while an import is running, the window's close button included.
    ''' DoEvents inside the import lets such requests be processed mid-run.
    ''' </summary>
    Private Sub frmImportarBaseDatos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Actualizando = True Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the group titles, labels, import button text and dialog title from the resource file,
    ''' so the form shows the text held there.
    ''' </summary>
    Private Sub frmImportarBaseDatos_Load(sender As Object, e As EventArgs) Handles Me.Load
        groupOrigen.Text = My.Resources.Recurso.Origen_de_la_base_de_datos
        lblRutaArchivo.Text = My.Resources.Recurso.Ruta_de_archivo
        groupResumen.Text = My.Resources.Recurso.Resumen
        lblResumen1.Text = My.Resources.Recurso.Total_de_pacientes_encontrados
        lblResumen2.Text = My.Resources.Recurso.Total_de_lecturas_encontradas
        lblResumen3.Text = My.Resources.Recurso.Total_de_visitas_encontradas
        cmdImportar.Text = My.Resources.Recurso.Importar_Base_De_Datos
        openDialog.Title = My.Resources.Recurso.Seleccionar
    End Sub
End Class
