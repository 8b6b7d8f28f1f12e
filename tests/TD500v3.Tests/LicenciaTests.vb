''' <summary>The licence flow against the licence server's stand-in, started for each test and stopped after it.</summary>
Public Class LicenciaTests
    Implements IDisposable

    Private ReadOnly servidor As Process = Process.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandIns.LicenseServer.exe"))

    Public Sub New()
        Dim reloj = Stopwatch.StartNew()
        Do Until CheckService() OrElse reloj.Elapsed.TotalSeconds > 20
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not servidor.HasExited Then servidor.Kill()
    End Sub

    ''' <summary>Activar's Load needs WMI, which Mono lacks, so the form is never shown: its button's Click is raised here.</summary>
    Private Function ActivarCon(ByVal codigo As String) As List(Of String)
        Dim activar As New Activar
        activar.TxtActivacion.Text = codigo
        Return Responder(Sub() GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(activar.Aceptar, {EventArgs.Empty}), DialogResult.OK)
    End Function

    <Fact>
    Public Sub Activar_pregunta_al_servidor_y_muestra_su_rechazo_sin_registrar_nada()
        Dim guardado = GetSetting(Programa, "InstallCode", "InstallCode", "")
        Assert.Equal({"Frm_msj_error2: El código de activación no es válido"}, ActivarCon("0123-4567"))
        Assert.Equal(guardado, GetSetting(Programa, "InstallCode", "InstallCode", ""))
    End Sub

    <Fact>
    Public Sub Sin_servidor_Activar_pide_conexion()
        servidor.Kill()
        servidor.WaitForExit()
        Assert.Equal({"Frm_msj_error2: Conecte su equipo a internet para activar su licencia"}, ActivarCon("0123-4567"))
    End Sub

    <Fact>
    Public Sub La_sonda_y_la_pagina_de_fecha_responden_en_esta_maquina()
        Assert.True(IsConnectionAvailable())
        Assert.Equal(CStr(FECHAJULIANA(Year(Now), Month(Now), DateAndTime.Day(Now), 0)), fechainternet("Argentina"))
    End Sub
End Class
