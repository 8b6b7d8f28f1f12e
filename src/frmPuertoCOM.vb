' Lets the user pick the serial port a device is read from, or leave it to automatic detection,
' and check that a device answers on the chosen port. Both choices live in the application's
' registry settings under "Config" and are loaded when the form opens. A check opens the port and
' starts a timer; the first full line received stops the timer and is tested. If the timer ticks
' first, it closes the port and reports failure.
Imports System.IO.Ports

Public Class frmPuertoCOM
    Dim stringReturn As String
    Private Sub frmPuertoCOM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.groupConfiguracion.Text = My.Resources.Recurso.Configuracion_establecida
        Me.lblInfoPuerto.Text = My.Resources.Recurso.Puertos_serie_disponibles
        Me.cmdVerificar.Text = My.Resources.Recurso.Comprobar_Puerto
        Me.chkAutomatico.Text = My.Resources.Recurso.Dejar_que_el_sistema_detecte_el_puerto
        Me.cmdOK.Text = My.Resources.Recurso.Guardar


        ' The DataReceived handler runs on a separate thread and changes the cursor and the timer.
        ' Turning off this check stops those cross-thread control accesses from throwing.
        Control.CheckForIllegalCrossThreadCalls = False
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim puertoGuardado As String = GetSetting(Application.ProductName, "Config", "PortCOM", "")
            ' Obtiene si debe detectar automaticamente el puerto
            If Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AutoPort", "0")) = 0 Then
                Me.chkAutomatico.Checked = False
                chkAutomatico_CheckedChanged(Nothing, Nothing)
            Else
                Me.chkAutomatico.Checked = True
                Call chkAutomatico_CheckedChanged(Nothing, Nothing)
            End If
            For Each puertos As String In My.Computer.Ports.SerialPortNames
                ' Strips one trailing non-digit character from a reported name: "COM3" stays,
                ' "COM3x" becomes "COM3". Only the last character is checked, so only one is
                ' removed.
                If Not IsNumeric(Mid(puertos, puertos.Length, puertos.Length)) Then _
                   puertos = Mid(puertos, 1, puertos.Length - 1)
                Me.cboPuertos.Items.Add(puertos)
            Next

            If Me.cboPuertos.Items.Count <> 0 Then
                ' Preselects the saved port, which works only if the saved name matches a listed
                ' entry exactly.
                Me.cboPuertos.SelectedItem = puertoGuardado
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any failure while loading falls back to automatic mode.
            Me.chkAutomatico.Checked = True
            Call chkAutomatico_CheckedChanged(Nothing, Nothing)
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmdVerificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerificar.Click
        ' With Option Strict off, an unselected combo (Nothing) compares equal to "", so this also
        ' catches no selection.
        If Me.cboPuertos.SelectedItem = "" Then
            MsgBox(My.Resources.Recurso.Debe_seleccionar_un_puerto, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' SerialPort refuses a new PortName while the port is open, so it is closed first.
            If portCOM.IsOpen = True Then
                portCOM.Close()
            End If
            portCOM.PortName = Me.cboPuertos.SelectedItem
            portCOM.Open()
            ' Starts the timeout. DataReceived stops it on a reply, and otherwise its Tick reports
            ' that no device was found.
            Me.timerControl.Enabled = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub portCOM_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles portCOM.DataReceived
        Me.Cursor = Cursors.Default
        Try
            stringReturn = portCOM.ReadLine
        Catch ex As Exception
            ' The timeout tick closed the port under a line still waiting for its end, and has
            ' already told the user.
            Exit Sub
        End Try
        ' One line is all the check needs. Stopping the timer here keeps the timeout message from
        ' also appearing.
        portCOM.Close()
        Me.timerControl.Enabled = False
        controlarString()
    End Sub
    Private Sub controlarString()
        ' The reply's eighth comma-separated field (index 7) decides which message is shown; a
        ' shorter reply has none, and is not this device.
        If Split(stringReturn, ",").ElementAtOrDefault(7) = versionScanner Then
            ' PortName still holds the checked port after Close, so it can be shown.
            MsgBox(My.Resources.Recurso.Dispositivo_conectado_en & " " & portCOM.PortName, MsgBoxStyle.Information)
        Else
            MsgBox(My.Resources.Recurso.Dispositivo_incompatible_con_el_sistema, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Me.chkAutomatico.Checked = False Then
            If Me.cboPuertos.SelectedItem = "" Then
                MsgBox(My.Resources.Recurso.Debe_seleccionar_un_puerto, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        Try
            ' With automatic detection no port need be chosen; none is saved as "".
            SaveSetting(Application.ProductName, "Config", "PortCOM", If(Me.cboPuertos.SelectedItem, ""))
            ' Checked is stored as 1 or 0, matching the read on load, where any value but 0 means
            ' automatic.
            SaveSetting(Application.ProductName, "Config", "AutoPort", Convert.ToInt32(Me.chkAutomatico.Checked))
            MsgBox(My.Resources.Recurso.Configuracion_establecida, MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Port choice and checking are usable only in manual mode.
    ''' </summary>
    Private Sub chkAutomatico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutomatico.CheckedChanged
        If Me.chkAutomatico.Checked = True Then
            Me.lblInfoPuerto.Enabled = False
            Me.cboPuertos.Enabled = False
            Me.cmdVerificar.Enabled = False
        Else
            Me.lblInfoPuerto.Enabled = True
            Me.cboPuertos.Enabled = True
            Me.cmdVerificar.Enabled = True
        End If
    End Sub

    Private Sub timerControl_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerControl.Tick
        ' Disabled first so the failure is reported only once per check. Closing the port makes a
        ' ReadLine still blocked in DataReceived throw, which that handler ignores.
        Me.timerControl.Enabled = False
        If portCOM.IsOpen = True Then portCOM.Close()
        Me.Cursor = Cursors.Default
        MsgBox(My.Resources.Recurso.El_sistema_no_pudo_detectar_un_scanner_conectado, MsgBoxStyle.Exclamation)
    End Sub
End Class
