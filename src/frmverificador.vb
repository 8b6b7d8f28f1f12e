' Finds a serial-connected scanner, logs its temperature readings and runs a timed averaging pass.
' On load it opens either the saved port or, in automatic mode, each available port in turn. It
' pauses 200 ms on each port so portCom_DataReceived can recognise the device by its version field
' and set Encontrado, which the scan loop checks before moving on. timerControl repeats the search
' on each tick until a valid reply disables it. Each accepted line has its two raw readings scaled
' and appended to a log file, and the start button lets timerEstabilizador accumulate and average
' values over 30 ticks.
Imports System.Globalization
Imports TD500v3.My.Resources.Recurso
Imports System.Threading
Imports Excel = Microsoft.Office.Interop.Excel
Imports u = TD500v3.modFunctions
Public Class frmverificador


    Dim stringReturn1 As String = " "
    Dim puertoSeleccionado As String
    Dim puertoAutomatico As Int32
    ''' <summary>
    ''' Name of the port whose Open last threw; both scan loops skip it, and a scan that ends with
    ''' no reply clears it.
    ''' </summary>
    Dim puertoError As String
    ''' <summary>
    ''' Set by portCom_DataReceived when a reply carries the expected version; the scan loops read
    ''' it after each 200 ms pause to stop searching.
    ''' </summary>
    Dim Encontrado As Boolean = False
    ''' <summary>
    ''' Tick counter for the averaging pass, kept between 0 and 30 to match toolProgBar, and also
    ''' written into every log line.
    ''' </summary>
    Dim contTimer As Int32
    Dim totalTempIZQ As Double
    Dim totalTempDER As Double
    Dim Delta As Double
    Dim tempIZQsinDelta As Double
    Dim tempDERsinDelta As Double
    Dim cont_arrayEstabilizar As Int32
    Dim tempIZQbuffer As Double
    Dim tempDERbuffer As Double
    Dim buffertemplleno As Boolean
    Dim picsensorpos As Int32
    Dim fileLect As String
    ''' <summary>
    ''' Each accepted reading is appended here as one semicolon-separated line.
    ''' </summary>
    Dim fileLog As String = "c:\logCYVINIX\LOG.txt"
    Private Sub frmverificador_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Replaces the UI thread's culture with a copy that uses a comma as decimal separator and
        ' a period as group separator, so current-culture parsing and formatting on that thread
        ' follow that convention.
        Dim clone As CultureInfo = CType(System.Windows.Forms.Application.CurrentCulture.Clone(), CultureInfo)

        clone.NumberFormat.NumberDecimalSeparator = ","

        clone.NumberFormat.NumberGroupSeparator = "."

        System.Windows.Forms.Application.CurrentCulture = clone

        mnuFile.Text = Archivo
        cmdOk.Text = Inicie_el_escaneo
        mnuReestate.Text = Restablecer
        ' SerialPort raises DataReceived on a worker thread, and this lets that handler set the
        ' status label and text box directly.
        CheckForIllegalCrossThreadCalls = False
        puertoSeleccionado = GetSetting(Application.ProductName, "Config", "PortCOM", "")
        ' AutoPort 0, the default when unset, means use the saved PortCOM; any other value means
        ' search all ports.
        puertoAutomatico = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AutoPort", "0"))
        Delta = obtenerDelta()
        Try
            If puertoAutomatico = 0 Then
                'El puerto es el preseleccionado
                portCom.PortName = puertoSeleccionado
                portCom.Open()
                Thread.Sleep(200)
            Else 'el puerto seleccionado debe ser el primero que encuentre con dispositivo conectado
                For Each strPort As String In My.Computer.Ports.SerialPortNames
                    If Encontrado Then 'SI HEMOS ENCONTRADO EL PORT, SALIMOS
                        Exit Sub
                    End If
                    ' Mid starting at the length returns the last character, so a name like
                    ' "COM3x" becomes "COM3", while "COM12" is kept.
                    If Not IsNumeric(Mid(strPort, strPort.Length, strPort.Length)) Then
                        strPort = Mid(strPort, 1, strPort.Length - 1)
                    End If

                    puertoSeleccionado = strPort
                    ' An open SerialPort cannot change its PortName, so it is closed before the
                    ' next name is assigned.
                    If portCom.IsOpen Then
                        portCom.Close()
                    End If
                    If puertoSeleccionado <> puertoError Then
                        portCom.PortName = puertoSeleccionado
                        portCom.Open()
                        ' The pause gives the device time to send a line; if it matches,
                        ' Encontrado is already true at the top of the next iteration.
                        Thread.Sleep(200)
                    End If
                Next
                ' A reply during the wait on the last port ends the search as connected.
                If Encontrado Then Exit Sub
                ' Reached only when no port answered: scanning cannot be started, and puertoError
                ' is cleared so the next search retries every port.
                cmdOk.Enabled = False
                toolState.Image = My.Resources.No_entry
                toolState.Text = Dispositivo_no_conectado
                puertoError = ""
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error

                toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_no_conectado)
            End If
        Catch ex As Exception
            cmdOk.Enabled = False
            toolState.Image = My.Resources.No_entry
            toolState.Text = Dispositivo_no_conectado
            ' Remembers the port whose Open failed so the next timer search skips it; the
            ' exception ends this scan at that port.
            puertoError = puertoSeleccionado
            toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
            toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_no_conectado)
        End Try
    End Sub

    Private Sub portCom_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles portCom.DataReceived
        Try

            Dim stringRetorno As String
            Dim arrayStringRetorno() As String

            ' ReadLine blocks until a newline arrives, so each event handles one device line,
            ' which is then split on commas into fields.
            stringRetorno = portCom.ReadLine
            arrayStringRetorno = Strings.Split(stringRetorno, ",")


            ' Only a line with at least 8 fields and versionScanner in field 7 is taken as this device.
            If arrayStringRetorno.Length > 7 AndAlso arrayStringRetorno(7) = versionScanner Then

                ' Status is updated and the retry timer stopped only on the first valid reply;
                ' later lines are just logged.
                If Encontrado = False Then
                    Encontrado = True
                    toolState.Image = My.Resources.OK
                    toolState.Text = Dispositivo_conectado_en & " " & puertoSeleccionado
                    toolTipMensajes.ToolTipIcon = ToolTipIcon.Info
                    toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_conectado_en & " " & puertoSeleccionado)
                    timerControl.Enabled = False
                End If

                ' Fields 3 and 4 hold the raw left and right readings, parsed with the current
                ' culture.
                Dim tempIzq As Double = Convert.ToDouble(arrayStringRetorno(3))
                Dim tempDer As Double = Convert.ToDouble(arrayStringRetorno(4))
                fileLect = versionScanner
                ' The line starts with versionScanner, then the tick count and both raw values,
                ' each followed by a semicolon.
                fileLect = fileLect & " contador ;" & contTimer & "; TI com;" & tempIzq & "; TD com;" & tempDer & ";"
                ' Raw count times regulador1 (0.02) minus regulador2 (273.16), e.g. 15000 gives
                ' 300 - 273.16 = 26.84.
                tempIzq = tempIzq * regulador1 - regulador2
                tempDer = tempDer * regulador1 - regulador2
                fileLect = fileLect & " TI ;" & tempIzq & ";TD ;" & tempDer & ";"
                ' Append mode adds the line at the end of fileLog instead of overwriting it.
                My.Computer.FileSystem.WriteAllText(fileLog, fileLect & vbNewLine, True)

                TextBox1.Text = stringRetorno
            Else
                TextBox1.Text = stringRetorno
                ' Any other line, including one with fewer than 8 fields, marks the device as not
                ' found, so a running scan goes on to other ports.
                Encontrado = False
                toolState.Image = My.Resources.Warning
                toolState.Text = Dispositivo_incompatible_con_el_sistema
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_incompatible_con_el_sistema)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub timerControl_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerControl.Tick
        Try

            ' First checks whether the current port is still listed and answers within 200 ms; if
            ' so the tick ends here.
            Encontrado = False
            For Each strPort As String In My.Computer.Ports.SerialPortNames
                If Not IsNumeric(Mid(strPort, strPort.Length, strPort.Length)) Then
                    strPort = Mid(strPort, 1, strPort.Length - 1)
                End If
                If portCom.PortName = strPort Then
                    Thread.Sleep(200)
                    If Encontrado Then 'SI HEMOS ENCONTRADO EL PORT, SALIMOS
                        Exit Sub
                    Else
                        ' The current port is listed but silent, so the tick jumps to the full
                        ' rescan.
                        GoTo salirFor
                    End If
                End If
            Next
' Also reached when the current port is no longer listed.
salirFor:
            Try
                Encontrado = False
                ' Same search as in frmverificador_Load: close, open the next port, wait 200 ms,
                ' and stop once a reply sets Encontrado.
                For Each strPort As String In My.Computer.Ports.SerialPortNames
                    If Encontrado Then 'SI HEMOS ENCONTRADO EL PORT, SALIMOS
                        Exit Sub
                    End If
                    If Not IsNumeric(Mid(strPort, strPort.Length, strPort.Length)) Then
                        strPort = Mid(strPort, 1, strPort.Length - 1)
                    End If
                    puertoSeleccionado = strPort
                    If portCom.IsOpen Then
                        portCom.Close()
                    End If
                    If puertoSeleccionado <> puertoError Then
                        portCom.PortName = puertoSeleccionado
                        portCom.Open()
                        Thread.Sleep(200)
                    End If
                Next



                If Encontrado Then
                    Exit Sub
                End If
                toolState.Image = My.Resources.No_entry
                toolState.Text = Dispositivo_no_conectado
                ' Tag "no" marks the not-connected state on the status label.
                toolState.Tag = "no"
                puertoError = ""
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_no_conectado)
            Catch ex As Exception
                toolState.Image = My.Resources.No_entry
                toolState.Text = Dispositivo_no_conectado
                toolState.Tag = "no"
                puertoError = puertoSeleccionado
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, Dispositivo_no_conectado)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub frmverificador_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The search timer is stopped first so a tick cannot reopen the port after it is closed.
        timerControl.Enabled = False
        portCom.Close()
    End Sub

    Private Sub timerEstabilizador_Tick(sender As Object, e As EventArgs) Handles timerEstabilizador.Tick
        Try
            totalTempIZQ = totalTempIZQ + tempIZQsinDelta
            totalTempDER = totalTempDER + tempDERsinDelta
            ' Adds one sample per tick and advances the progress bar until contTimer reaches 30.
            If contTimer < 30 Then
                contTimer = contTimer + 1
                toolProgBar.Value = contTimer
            Else

                timerEstabilizador.Enabled = False
                toolMensaje.Text = ""
                toolProgBar.Visible = False

                ' Turns the sums into averages by dividing by 30.
                totalTempIZQ = totalTempIZQ / 30
                totalTempDER = totalTempDER / 30

                ' Half the gap between left and right averages; for example, 30.0 and 29.0 give
                ' 0.5.
                Dim tempDiferencia As Double = (totalTempIZQ - totalTempDER) / 2

                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Me.Cursor = Cursors.WaitCursor
        ' A range of 0 to 30 matches the count at which timerEstabilizador stops.
        toolProgBar.Minimum = 0
        toolProgBar.Maximum = 30
        toolProgBar.Visible = True
        toolMensaje.Text = Estabilizando_espere
        ' Counters and sums are cleared before the timer is enabled, so each pass starts from
        ' zero.
        contTimer = 0
        totalTempIZQ = 0
        totalTempDER = 0
        timerEstabilizador.Enabled = True

    End Sub

End Class
