Partial Public Class frmEstabilizarTemperaturas
#Region "Variables"
    Dim stringReturn1 As String = " "
    Dim puertoSeleccionado As String
    Dim puertoAutomatico As Integer
    Dim puertoError As String
    Dim Encontrado As Boolean = False
    Dim contTimer As Integer
    Dim totalTempIZQ As Double
    Dim totalTempDER As Double
    Dim Delta As Double
    Dim tempIZQsinDelta As Double
    Dim tempDERsinDelta As Double
    Dim cont_arrayEstabilizar As Integer
    Dim tempIZQbuffer As Double
    Dim tempDERbuffer As Double
    Dim buffertemplleno As Boolean
    Dim picsensorpos As Integer
    Dim fileLect As String
    Dim fileLog As String = "D:\Users\usuario\Downloads\LOG.txt"
#End Region


    Private Sub frmEstabilizarTemperaturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
#Region "Configuracion decimales"

        Dim oCultura As Globalization.CultureInfo = CType(Application.CurrentCulture.Clone, System.Globalization.CultureInfo)
        oCultura.NumberFormat.NumberDecimalSeparator = ","
        oCultura.NumberFormat.NumberGroupSeparator = "."
        Application.CurrentCulture = oCultura
#End Region


#Region "Idioma"
        'Menús
        mnuFile.Text = My.Resources.Recurso.Archivo
        lblInfo.Text = My.Resources.Recurso.Este_proceso_estabilizara_la_temperatura_de_ambos_sensores
        cmdOk.Text = My.Resources.Recurso.Inicie_el_escaneo
        mnuReestate.Text = My.Resources.Recurso.Restablecer


#End Region

        Control.CheckForIllegalCrossThreadCalls = False
        puertoSeleccionado = GetSetting(Application.ProductName, "Config", "PortCOM", "")   'obtengo la configuracion del puerto
        puertoAutomatico = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AutoPort", "0"))  'obtengo la configuracion de uso automatico de puerto
        Delta = obtenerDelta()
#Region "Busqueda De puerto COM"
        Try


            If puertoAutomatico = 0 Then       '0 significa uso manual del puerto de comunicaciones
                'intento abrir el puerto ya configurado
                portCom.PortName = puertoSeleccionado
                portCom.Open()
                Threading.Thread.Sleep(200)             'espero 200ms (parece ser el tiempo de procesamiento del plc
            Else                                'si no 1, proseguir con la busqueda en todos los puertos COM del sistema
                For Each s As String In My.Computer.Ports.SerialPortNames
                    If Encontrado = True Then
                        Exit Sub
                    End If
                    If Not IsNumeric(Mid(s, s.Length, s.Length)) Then    'dos digitos
                        s = Mid(s, 1, s.Length - 1)
                    End If
                    puertoSeleccionado = s
                    'intento abrir cada uno de los puertos COM que haya en el sistema
                    If portCom.IsOpen = True Then
                        portCom.Close()
                    End If
                    If puertoSeleccionado = puertoError Then
                        'no intentar abrir un puerto que ya tuvo error, este no es el adecuado
                    Else
                        portCom.PortName = puertoSeleccionado
                        portCom.Open()
                        Threading.Thread.Sleep(200)             'espero 200ms (parece ser el tiempo de procesamiento del plc
                    End If
                Next
                If Encontrado = True Then
                    Exit Sub
                End If
                'Presentar mensaje en pantalla que no hay puerto disponible

                lblTempIzq.Text = 0
                lblTempDer.Text = 0
                picSensor.Left = 107
                toolState.Image = My.Resources.No_entry
                toolState.Text = My.Resources.Recurso.Dispositivo_no_conectado
                puertoError = ""
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_no_conectado)
            End If
        Catch ex As Exception
            lblTempIzq.Text = 0
            lblTempDer.Text = 0
            picSensor.Left = 107
            toolState.Image = My.Resources.No_entry
            toolState.Text = My.Resources.Recurso.Dispositivo_no_conectado
            puertoError = puertoSeleccionado
            toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
            toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_no_conectado)
        End Try
#End Region
    End Sub

    Private Sub portCom_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles portCom.DataReceived
        Try
            Dim datosRecibidos() As String
            Dim datosPuerto As String
            Dim tempIZQ As Double
            Dim tempDER As Double
            Dim posicionSensor As Double
            datosPuerto = portCom.ReadLine()        'adquiero los datos de la lectura del puerto serial
            datosRecibidos = Split(datosPuerto, ",")
            If datosRecibidos(7) = versionScanner Then     ' 0 id = 496 para Neurocalometro
                If Encontrado = False Then
                    Encontrado = True
                    toolState.Image = My.Resources.OK
                    toolState.Text = My.Resources.Recurso.Dispositivo_conectado_en & " " & puertoSeleccionado
                    toolTipMensajes.ToolTipIcon = ToolTipIcon.Info
                    toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_conectado_en & " " & puertoSeleccionado)
                    timerControl.Enabled = False        'deja de buscar en los puertos COM porque ya encontro el dispositivo
                End If
                tempIZQ = Convert.ToDouble(datosRecibidos(3))   'obtengo el valor de temperatura en bits del pot izq
                tempDER = Convert.ToDouble(datosRecibidos(4))   ',, der
                'obtengo el calculo en formato  en grados celsius
                tempIZQ = tempIZQ * regulador1 - regulador2
                tempDER = tempDER * regulador1 - regulador2
                'REALIZO AQUI EL PROCESO DE ESTABILIZACIÓN, PARA OBTENER LECTURAS MAS ESTABLES DE LAS TEMPERATURAS
                tempIZQ = obtenerBufferTemp3(True, tempIZQ)
                tempDER = obtenerBufferTemp3(False, tempDER)
                tempIZQ = System.Math.Round(tempIZQ, 4)
                tempDER = System.Math.Round(tempDER, 4)
                'FIN ESTABILIZACIÓN
                tempIZQsinDelta = tempIZQ
                tempDERsinDelta = tempDER
                If Delta < 0 Then
                    tempIZQ = tempIZQ + System.Math.Abs(Delta)
                    tempDER = tempDER - System.Math.Abs(Delta)
                End If
                If Delta > 0 Then
                    tempIZQ = tempIZQ - System.Math.Abs(Delta)
                    tempDER = tempDER + System.Math.Abs(Delta)
                End If
                lblTempIzq.Text = FormatNumber(tempIZQ, 1)
                lblTempDer.Text = FormatNumber(tempDER, 1)
                Label1.Text = Delta

                'mover  triángulo indicador
                posicionSensor = System.Math.Round(tempIZQ, 2) - System.Math.Round(tempDER, 2)
                posicionSensor = posicionSensor * 111
                posicionSensor = 107 + posicionSensor
                If posicionSensor > 211 Then
                    posicionSensor = 211
                ElseIf posicionSensor < -5 Then
                    posicionSensor = -5
                End If
                picsensorpos = picSensor.Left - CInt(posicionSensor)
                If picsensorpos > 0 Then
                    picSensor.Left = picSensor.Left - 1
                End If
                If picsensorpos < 0 Then
                    picSensor.Left = picSensor.Left + 1
                End If
                If picsensorpos = 0 Then
                    picSensor.Left = picSensor.Left
                End If


            Else                                    'no coincide el dispositivo encontado con el que buscamos
                lblTempIzq.Text = 0
                lblTempDer.Text = 0
                picSensor.Left = 107
                Encontrado = False                  'buscar de nuevo el dispositivo
                toolState.Image = My.Resources.Warning
                toolState.Text = My.Resources.Recurso.Dispositivo_incompatible_con_el_sistema
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_incompatible_con_el_sistema)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub timerControl_Tick(sender As Object, e As EventArgs) Handles timerControl.Tick
#Region "Verificar conexión"
        Try
            'busco nuevamente el puerto COM al que esta conectado
            Encontrado = False

            For Each s As String In My.Computer.Ports.SerialPortNames
                If Not IsNumeric(Mid(s, s.Length, s.Length)) Then    'dos digitos
                    s = Mid(s, 1, s.Length - 1)
                End If

                If portCom.PortName = s Then    'el puerto sigue conectado
                    Threading.Thread.Sleep(200)             'espero 200ms (parece ser el tiempo de procesamiento del plc
                    If Encontrado = True Then Exit Sub
                    GoTo no_locate
                End If
            Next
no_locate:
            Try
                Encontrado = False
                For Each s As String In My.Computer.Ports.SerialPortNames
                    If Encontrado = True Then
                        Exit Sub
                    End If
                    If Not IsNumeric(Mid(s, s.Length, s.Length)) Then    'dos digitos
                        s = Mid(s, 1, s.Length - 1)
                    End If
                    puertoSeleccionado = s
                    'intento abrir cada uno de los puertos COM que haya en el sistema
                    If portCom.IsOpen = True Then
                        portCom.Close()
                    End If
                    If puertoSeleccionado = puertoError Then
                        'no intentar abrir un puerto que ya tuvo error, este no es el adecuado
                    Else
                        portCom.PortName = puertoSeleccionado
                        portCom.Open()
                        Threading.Thread.Sleep(200)             'espero 200ms (parece ser el tiempo de procesamiento del plc
                    End If
                Next
                If Encontrado = True Then
                    Exit Sub
                End If
                lblTempIzq.Text = 0
                lblTempDer.Text = 0
                picSensor.Left = 107
                toolState.Image = My.Resources.No_entry
                toolState.Text = My.Resources.Recurso.Dispositivo_no_conectado
                toolState.Tag = "no"
                puertoError = ""
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_no_conectado)
            Catch ex As Exception
                lblTempIzq.Text = 0
                lblTempDer.Text = 0
                picSensor.Left = 107
                toolState.Image = My.Resources.No_entry
                toolState.Text = My.Resources.Recurso.Dispositivo_no_conectado
                toolState.Tag = "no"
                puertoError = puertoSeleccionado
                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, My.Resources.Recurso.Dispositivo_no_conectado)
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
#End Region
    End Sub

    Private Sub frmEstabilizarTemperaturas_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        timerControl.Enabled = False
        portCom.Close()
    End Sub

    Private Sub timerEstabilizador_Tick(sender As Object, e As EventArgs) Handles timerEstabilizador.Tick
        Try
            If contTimer < 30 Then
                totalTempIZQ = totalTempIZQ + tempIZQsinDelta
                totalTempDER = totalTempDER + tempDERsinDelta
                contTimer = contTimer + 1
                toolProgBar.Value = contTimer
            Else
                timerEstabilizador.Enabled = False
                toolMensaje.Text = ""
                toolProgBar.Visible = False
                totalTempIZQ = totalTempIZQ / 30
                totalTempDER = totalTempDER / 30
                Dim tempIzqvspder As Double = totalTempIZQ - totalTempDER
                tempIzqvspder = tempIzqvspder / 2
                If cargarNuevoDelta(tempIzqvspder) Then
                    Delta = obtenerDelta()
                    MsgBox(My.Resources.Recurso.Estabilizacion_de_temperatura_correcta, MsgBoxStyle.Information)
                Else
                    MsgBox(msgError, MsgBoxStyle.Critical)
                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Function cargarNuevoDelta(Delta As Double) As Boolean
        Dim conex As SQLite.SQLiteConnection = Nothing
        Try
            Dim commandoC As SQLite.SQLiteCommand
            conex = New SQLite.SQLiteConnection(stringConexionSQL)
            commandoC = New SQLite.SQLiteCommand("SELECT * FROM CONFIGURACIONES", conex)
            conex.Open()
            If CInt(commandoC.ExecuteScalar) = 0 Then
                'no existe la columna buscada, insertar nueva
                Dim commandoInsert As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("INSERT INTO CONFIGURACIONES(Estabilizacion) Values(@Estabilizacion)", conex)
                commandoInsert.Parameters.AddWithValue("@Estabilizacion", Delta)
                commandoInsert.ExecuteNonQuery()
            Else
                Dim commandoupdate As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("UPDATE CONFIGURACIONES SET Estabilizacion = @Estabilizacion", conex)
                commandoupdate.Parameters.AddWithValue("@Estabilizacion", Delta)
                commandoupdate.ExecuteNonQuery()
            End If
            conex.Close()

            Return True
        Catch ex As Exception
            msgError = ex.Message
            If conex IsNot Nothing Then conex.Close()
            Return False
        End Try
    End Function

    Private Sub mnuReestate_Click(sender As Object, e As EventArgs) Handles mnuReestate.Click
        If cargarNuevoDelta(0) Then
            Delta = obtenerDelta()
            MsgBox(My.Resources.Recurso.Estabilizador_restablecido, MsgBoxStyle.Information)
        Else
            MsgBox(msgError, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Me.Cursor = Cursors.WaitCursor
        toolProgBar.Minimum = 0
        toolProgBar.Maximum = 30
        toolProgBar.Visible = True
        toolMensaje.Text = My.Resources.Recurso.Estabilizando_espere

        contTimer = 0
        totalTempIZQ = 0
        totalTempDER = 0
        timerEstabilizador.Enabled = True
    End Sub
End Class
