''' <summary>The licence flow against the licence server's stand-in, started for each test and stopped after it.</summary>
Public Class LicenciaTests
    Implements IDisposable

    ''' <summary>
    ''' The server process starts when an instance is built, and xUnit builds one per test; Dispose
    ''' kills it afterwards.
    ''' </summary>
    Private ReadOnly servidor As Process = Process.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandIns.LicenseServer.exe"))

    Public Sub New()
        Dim reloj = Stopwatch.StartNew()
        ' Polls every 200 ms until CheckService answers or 20 seconds pass; the constructor does
        ' not fail on a timeout.
        Do Until CheckService() OrElse reloj.Elapsed.TotalSeconds > 20
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill is skipped when the process has already ended, as after ActivarCon with
        ' sinServidor.
        If Not servidor.HasExited Then servidor.Kill()
    End Sub

    ''' <summary>
    ''' ? → Activar, terms accepted → Aceptar opens Activar, where codigo is typed and sent (before that, sin
    ''' servidor stops the server). Returns Activar's request code and the messages its Aceptar showed.
    ''' </summary>
    Private Function ActivarCon(ByVal codigo As String, Optional ByVal sinServidor As Boolean = False) As Tuple(Of String, List(Of String))
        Dim solicitud As String = Nothing, vistos As List(Of String) = Nothing
        Using f = VentanaNueva()
            ' The dialogs nest: each callback runs while its dialog is open, so Activar is driven
            ' from inside registro's callback.
            EnDialogo(Of registro)(AddressOf f.ActivarToolStripMenuItem.PerformClick,
                                   Sub(r)
                                       r.Check_aceptar.Checked = True
                                       EnDialogo(Of Activar)(AddressOf r.Aceptar.PerformClick,
                                                             Sub(a)
                                                                 solicitud = a.TxtSolicitud.Text
                                                                 ' The server is stopped after the request code is
                                                                 ' read but before sending, so only the send meets no
                                                                 ' server; WaitForExit makes sure the process has
                                                                 ' ended first.
                                                                 If sinServidor Then servidor.Kill() : servidor.WaitForExit()
                                                                 a.TxtActivacion.Text = codigo
                                                                 vistos = Responder(AddressOf a.Aceptar.PerformClick, DialogResult.OK)
                                                                 ' Cancelar closes Activar once the answer is
                                                                 ' recorded, returning control to registro's
                                                                 ' callback.
                                                                 a.Cancelar.PerformClick()
                                                             End Sub)
                                   End Sub)
            ' The main window must be usable again once both dialogs have closed.
            Assert.True(f.Enabled)
        End Using
        Return Tuple.Create(solicitud, vistos)
    End Function

    <Fact>
    Public Sub Activar_muestra_el_codigo_de_solicitud_y_el_rechazo_del_servidor_sin_registrar_nada()
        ' The stored install code is read first so the test can show that a rejected code leaves
        ' it unchanged.
        Dim guardado = GetSetting(Programa, "InstallCode", "InstallCode", "")
        Dim resultado = ActivarCon("0123-4567")
        ' The request code Activar shows must be the SHA-1 key of the machine data, computed here
        ' the same way.
        Assert.Equal(generarClaveSHA1(datosmother()), resultado.Item1)
        Assert.Equal({"Frm_msj_error2: El código de activación no es válido"}, resultado.Item2)
        Assert.Equal(guardado, GetSetting(Programa, "InstallCode", "InstallCode", ""))
    End Sub

    <Fact>
    Public Sub Sin_servidor_Activar_pide_conexion()
        Assert.Equal({"Frm_msj_error2: Conecte su equipo a internet para activar su licencia"}, ActivarCon("0123-4567", True).Item2)
    End Sub
End Class
