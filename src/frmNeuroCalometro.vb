' Reads temperature frames from a serial device, shows left and right readings and a moving marker
' for their difference, and loops a warning sound when the difference exceeds a configurable
' threshold. On load the port is opened either from the stored name or by trying each listed
' serial port in turn. The DataReceived handler runs on the port's thread and sets Encontrado when
' a frame carries the expected marker, which ends the search. The timer checks whether the current
' port is still listed and sends a valid frame within 200 ms, and otherwise repeats the search.
' puertoError carries a port that failed to open from one search into the next.
Imports System.Globalization
Imports System.Math

Imports System.ComponentModel.Component
Imports System.IO.Ports
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmNeuroCalometro

    Dim puertoSeleccionado As String
    ''' <summary>
    ''' 0 means the stored port name is opened directly; any other value searches every listed
    ''' serial port.
    ''' </summary>
    Dim puertoAutomatico As Integer
    ''' <summary>
    ''' Port whose Open failed in the last search; the next search skips it, and a search that finds
    ''' nothing clears it.
    ''' </summary>
    Dim puertoError As String

    Dim Delta As Double
    ''' <summary>
    ''' Set by the DataReceived handler on the first valid frame and read by the search loops, which
    ''' check it after each 200 ms wait.
    ''' </summary>
    Dim Encontrado As Boolean = False

    ''' <summary>
    ''' True while the warning loop plays, so playSound does not restart it on every frame.
    ''' </summary>
    Dim isPlay As Boolean

    ''' <summary>
    ''' Threshold index from 0 to 6, stored under Config/AcusticSound with 4 as default; see the
    ''' mapping in the frame handler.
    ''' </summary>
    Dim acusticSound As Integer

    Private Sub frmNeuroCalometro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'CAMBIA COMA POR PUNTO EN LAS MEDICIONES
            Dim cultureinfo As CultureInfo = CType(Application.CurrentCulture.Clone, CultureInfo)
            cultureinfo.NumberFormat.NumberDecimalSeparator = ","
            cultureinfo.NumberFormat.NumberGroupSeparator = "."
            Application.CurrentCulture = cultureinfo

            mnuOpciones.Text = My.Resources.Recurso.Opciones
            mnuAvisoAcustico.Text = My.Resources.Recurso.Aviso_acustico

            acusticSound = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AcusticSound", "4"))

            'Trabas cruzadas
            CheckForIllegalCrossThreadCalls = False

            'abrir
            puertoSeleccionado = GetSetting(Application.ProductName, "Config", "PortCOM", "")

            puertoAutomatico = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AutoPort", "0"))

            'Obtiene el delta
            Delta = modFunctions.obtenerDelta()

            ' With a fixed port, any failure to open jumps to the Catch, which records that port
            ' in puertoError.
            If puertoAutomatico = 0 Then

                'Puerto seleccionado manualmente
                portCom.PortName = puertoSeleccionado
                portCom.Open()

                Threading.Thread.Sleep(200)

            Else

                Dim port As String
                For Each port In My.Computer.Ports.SerialPortNames

                    ' Checked at the start of the next pass, and after the loop for the last port,
                    ' so the 200 ms sleep after Open gives DataReceived time to set Encontrado.
                    ' Exit Sub leaves that port open and skips the "not connected" reset below.
                    If Encontrado Then Exit Sub

                    ' Keeps names whose last character is a digit and drops one trailing character
                    ' otherwise; for example COM3x becomes COM3 while COM12 stays.
                    If Not IsNumeric(Mid(port, port.Length, port.Length)) Then
                        port = Mid(port, 1, port.Length - 1)
                    End If

                    puertoSeleccionado = port

                    If portCom.IsOpen Then portCom.Close()

                    ' A port that failed in the previous search is skipped for one round only,
                    ' since a full search that finds nothing resets puertoError.
                    If Not (puertoSeleccionado = puertoError) Then
                        portCom.PortName = puertoSeleccionado
                        portCom.Open()

                        Threading.Thread.Sleep(200)
                    End If

                Next port

                If Encontrado Then Exit Sub

                lblTempIzq.Text = 0
                lblTempDer.Text = 0

                picSensor.Left = 295

                toolState.Image = My.Resources.No_entry
                toolState.Text = "Dispositivo no conectado"

                puertoError = ""

                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo no conectado")

            End If

        Catch ex As Exception

            lblTempIzq.Text = 0
            lblTempDer.Text = 0

            picSensor.Left = 295

            toolState.Image = My.Resources.No_entry
            toolState.Text = "Dispositivo no conectado"

            ' Any exception ends the whole search, not just the current port; remembering the port
            ' lets the next timer search step past it.
            puertoError = puertoSeleccionado

            toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
            toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo no conectado")

        End Try

    End Sub

    Private Sub portCom_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles portCom.DataReceived

        Try
            ' ReadLine blocks until a newline arrives and runs on the serial port's thread, which is
            ' why cross-thread checks are turned off at load. A valid frame has at least 8
            ' comma-separated fields, with the marker versionScanner in field 7.
            Dim datos() As String = Split(portCom.ReadLine, ",")

            'Cabecera de los datos que nos manda
            If datos.Length > 7 AndAlso datos(7) = versionScanner Then

                ' Only the first valid frame after a reset updates the status bar and stops the
                ' timer; later frames just refresh the readings.
                If (Encontrado = False) Then
                    Encontrado = True

                    toolState.Image = My.Resources.OK
                    toolState.Text = "Dispositivo conectado en " & puertoSeleccionado

                    toolTipMensajes.ToolTipIcon = ToolTipIcon.Info
                    toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo conectado en " & puertoSeleccionado)

                    timerControl.Enabled = False

                End If

                'Conversión del valor de los datos que manda
                Dim TempL As Double = Convert.ToDouble(datos(3))
                Dim TempR As Double = Convert.ToDouble(datos(4))

                ' Raw count to degrees, times regulador1 (0.02) minus regulador2 (273.16). For
                ' example, 15500 * 0.02 - 273.16 = 36.84.
                TempL = TempL * regulador1 - regulador2
                TempR = TempR * regulador1 - regulador2

                'CALCULO DE LA MEDIA
                TempL = obtenerBufferTemp(True, TempL)
                TempR = obtenerBufferTemp(False, TempR)

                TempL = Math.Round(TempL, 4)
                TempR = Math.Round(TempR, 4)

                'Calculo del delta (offset)
                If Delta < 0 Then
                    TempL = TempL + Math.Abs(Delta)
                    TempR = TempR - Math.Abs(Delta)
                End If

                If Delta > 0 Then
                    TempL = TempL - Math.Abs(Delta)
                    TempR = TempR + Math.Abs(Delta)
                End If

                'Actualizamos los campos de las labels
                lblTempIzq.Text = FormatNumber(TempL, 1)
                lblTempDer.Text = FormatNumber(TempR, 1)

                Dim diferencia As Double = Math.Round(TempL, 2) - Math.Round(TempR, 2)

                ' Field 2 enables the alarm when it converts to any nonzero integer; zero silences
                ' it.
                If Convert.ToInt32(datos(2)) Then 'Activado isplay
                    Dim rango As Double

                    ' Index 0 to 6 maps to 0.4 to 1.0 degrees in steps of 0.1; any other stored
                    ' value leaves rango at 0, so any nonzero difference sounds.
                    If acusticSound = 0 Then
                        rango = 0.4
                    ElseIf acusticSound = 1 Then
                        rango = 0.5
                    ElseIf acusticSound = 2 Then
                        rango = 0.6
                    ElseIf acusticSound = 3 Then
                        rango = 0.7
                    ElseIf acusticSound = 4 Then
                        rango = 0.8
                    ElseIf acusticSound = 5 Then
                        rango = 0.9
                    ElseIf acusticSound = 6 Then
                        rango = 1
                    End If

                    ' The alarm sounds when the absolute difference is above rango; a difference
                    ' exactly equal to rango stops it.
                    If (diferencia > rango) Then
                        playSound()
                    ElseIf (diferencia < (rango * -1)) Then
                        playSound()
                    Else
                        stopSound()
                    End If
                Else
                    stopSound()
                End If

                'Movimiento del triangulo guía en la pantalla
                diferencia = diferencia * 222
                diferencia = 295 + diferencia

                If diferencia > 295 * 2 Then
                    diferencia = 295 * 2
                ElseIf diferencia < 0 Then
                    diferencia = 0
                End If

                picSensor.Left = Convert.ToInt32(diferencia)

            Else

                'Actualizamos los campos de las labels
                lblTempIzq.Text = 0
                lblTempDer.Text = 0

                picSensor.Left = 295
                ' A frame without the marker clears Encontrado, so a running search keeps trying
                ' other ports.
                Encontrado = False

                toolState.Image = My.Resources.Warning
                toolState.Text = "Dispositivo no compatible"

                toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
                toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo no compatible")

            End If
        Catch ex As Exception
            ' A line cut short when the port search closes the port, or a field that is not a
            ' number, is dropped here, on the port's own thread, and the next line is read.
        End Try

    End Sub

    Private Sub timerControl_Tick(sender As Object, e As EventArgs) Handles timerControl.Tick

        'Primero nos aseguramos que tengamos un puerto conectado válido
        Encontrado = False
        Dim port As String
        For Each port In My.Computer.Ports.SerialPortNames

            If Not IsNumeric(Mid(port, port.Length, port.Length)) Then
                port = Mid(port, 1, port.Length - 1)
            End If

            ' Current port still listed: wait 200 ms and stop if a valid frame arrived; otherwise
            ' fall through to a full search.
            If portCom.PortName = port Then
                Threading.Thread.Sleep(200)

                If Encontrado Then Exit Sub
                Exit For
            End If

        Next port

        Try
            Encontrado = False
            For Each port In My.Computer.Ports.SerialPortNames

                If Encontrado Then Exit Sub

                If Not IsNumeric(Mid(port, port.Length, port.Length)) Then
                    port = Mid(port, 1, port.Length - 1)
                End If

                puertoSeleccionado = port

                If portCom.IsOpen Then portCom.Close()

                If Not (puertoSeleccionado = puertoError) Then
                    portCom.PortName = puertoSeleccionado
                    portCom.Open()

                    Threading.Thread.Sleep(200)
                End If

            Next port

            If Encontrado Then Exit Sub

            lblTempIzq.Text = 0
            lblTempDer.Text = 0

            picSensor.Left = 295

            toolState.Image = My.Resources.No_entry
            toolState.Text = "Dispositivo no conectado"
            ' Tag is set to no only on the timer path, not in the load search.
            toolState.Tag = "no"

            puertoError = ""

            toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
            toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo no conectado")


        Catch ex As Exception

            lblTempIzq.Text = 0
            lblTempDer.Text = 0

            picSensor.Left = 295

            toolState.Image = My.Resources.No_entry
            toolState.Text = "Dispositivo no conectado"
            toolState.Tag = "no"

            puertoError = puertoSeleccionado

            toolTipMensajes.ToolTipIcon = ToolTipIcon.Error
            toolTipMensajes.SetToolTip(StatusStrip, "Dispositivo no conectado")

        End Try

    End Sub

    Private Sub frmNeuroCalometro_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopped first so a tick cannot reopen the port after it is closed.
        timerControl.Enabled = False
        portCom.Close()
    End Sub

    Private Sub playSound()

        Try

            If isPlay Then Exit Sub
            ' Loops the beep file from the application folder until stopSound; if playing throws,
            ' isPlay stays False and the next frame over the threshold tries again.
            Dim sp As New Media.SoundPlayer(Application.StartupPath & "\beep-08b.wav")

            sp.PlayLooping()

            isPlay = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub stopSound()

        Try
            Dim sp As New Media.SoundPlayer(Application.StartupPath & "\beep-08b.wav")

            sp.Stop()

            ' Cleared so the next frame over the threshold starts the loop again.
            isPlay = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAvisoAcustico_Click(sender As System.Object, e As System.EventArgs) Handles mnuAvisoAcustico.Click

        Try
            Dim frmOptions As New frmNeuroCalometroOpciones

            ' The threshold is reread only when the dialog returns OK, and takes effect on the
            ' next frame.
            If frmOptions.ShowDialog = DialogResult.OK Then
                acusticSound = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AcusticSound", "4"))
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

End Class
