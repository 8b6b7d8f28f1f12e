''' <summary>The scanner stand-in (stubs/Scanner) on /dev/ttyUSB7, while it lives.</summary>
Public Class Escaner
    Implements IDisposable
    ''' <summary>
    ''' Tests save this path as Config\PortCOM so the forms open it.
    ''' </summary>
    Public Const Puerto As String = "/dev/ttyUSB7"
    ''' <summary>
    ''' The file the device process reads its steps from; Enviar rewrites it to change the readings
    ''' during a test.
    ''' </summary>
    Private ReadOnly archivo As String = Path.GetTempFileName()
    Private ReadOnly proceso As Process
    ''' <summary>
    ''' libc's kill sends a signal to a process id; Dispose sends 15, SIGTERM, letting the script
    ''' end by itself and take the port away.
    ''' </summary>
    Private Declare Function kill Lib "libc" (pid As Integer, sig As Integer) As Integer

    ''' <summary>pasos: the device's steps, "left right flag" a line (stubs/Scanner/Escaner.vb).</summary>
    Public Sub New(pasos As String, Optional id As String = "00496")
        ' The tests require LD_PRELOAD to include the modemctl library, and construction fails at
        ' once without it.
        Assert.Contains("modemctl", Environment.GetEnvironmentVariable("LD_PRELOAD"))
        ' The steps are written before the process starts so its first pass already reads them.
        Enviar(pasos)
        Dim carpeta = AppDomain.CurrentDomain.BaseDirectory
        ' bash runs puerto.sh with the port, the device program, the steps file and the id, in
        ' that order; the script path climbs five folders up from the test's build folder.
        proceso = Process.Start("bash", String.Join(" ", Path.Combine(carpeta, "../../../../../stubs/Scanner/puerto.sh"), Puerto, Path.Combine(carpeta, "StandIns.Scanner.exe"), archivo, id))
        Lanzador.Avisos()
        ' Construction completes only once the port file exists within Esperar's 15 seconds;
        ' otherwise the assert fails.
        Assert.True(Esperar(Function() File.Exists(Puerto)))
    End Sub

    ''' <summary>Changes what the device sends from its next pass on.</summary>
    Public Sub Enviar(pasos As String)
        File.WriteAllText(archivo, pasos)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Waits up to 5 seconds for the process and up to 15 for the port to vanish, so a
        ' following Escaner does not meet a leftover port.
        kill(proceso.Id, 15)
        proceso.WaitForExit(5000)
        Esperar(Function() Not File.Exists(Puerto))
    End Sub

    ''' <summary>Lets the forms run until condicion holds, at most 15 seconds; says whether it held.</summary>
    Public Shared Function Esperar(condicion As Func(Of Boolean)) As Boolean
        ' The condition is tested before any wait, so one already true returns at once; DoEvents
        ' keeps timers and form updates running on this thread meanwhile.
        Dim limite = Now.AddSeconds(15)
        Do Until condicion()
            If Now > limite Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs accion and answers with OK the message box it leads to, also one shown after accion returns (from a
    ''' timer or the port's thread), which Responder does not wait for. Returns the box's message.
    ''' </summary>
    Public Shared Function Aviso(accion As Action) As String
        Dim texto As String = Nothing
        ' The message box is found as the first visible modal form, since one raised later from a
        ' timer or the port's thread is never handed back to the caller.
        Dim abierto = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        ' This timer ticks through this thread's message loop, pumped either by the box's own
        ' modal loop or by Esperar's DoEvents, so a box opened after accion returns is still
        ' caught.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   Dim dialogo = abierto()
                                   ' Only the first box is answered; once texto is set, later
                                   ' ticks do nothing.
                                   If dialogo Is Nothing OrElse texto IsNot Nothing Then Return
                                   ' The message text is read by reflection from the box's private
                                   ' msgbox_text field.
                                   texto = dialogo.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialogo)
                                   ' Setting DialogResult on a modal form closes it.
                                   dialogo.DialogResult = DialogResult.OK
                               End Sub
        reloj.Start()
        accion()
        ' Success needs both the text captured and no modal form left open; otherwise the assert
        ' fails after 15 seconds.
        Assert.True(Esperar(Function() texto IsNot Nothing AndAlso abierto() Is Nothing))
        reloj.Stop()
        Return texto
    End Function
End Class

Public Class ScannerTests
    Private Sub Configurar(automatico As Boolean)
        ' The forms read the port from these settings; automatico gives AutoPort 1, otherwise 0.
        SaveSetting(Programa, "Config", "PortCOM", Escaner.Puerto)
        SaveSetting(Programa, "Config", "AutoPort", If(automatico, "1", "0"))
    End Sub

    Private Function Grados(etiqueta As Label) As Double
        ' The label may show a decimal comma under the current culture; replacing it lets the
        ' invariant parse read 36,5 as 36.5.
        Return Double.Parse(etiqueta.Text.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Comprobar(pasos As String, Optional id As String = "00496") As String
        Configurar(False)
        ' The device and the form are disposed together when Comprobar returns, after Aviso has
        ' captured the answer.
        Using escaner As New Escaner(pasos, id), f As New frmPuertoCOM
            f.Show()
            f.cboPuertos.SelectedItem = Escaner.Puerto
            Return Escaner.Aviso(AddressOf f.cmdVerificar.PerformClick)
        End Using
    End Function

    <Fact>
    Public Sub PuertoCOM_lista_el_puerto_del_escaner_lo_comprueba_y_lo_guarda()
        ' AutoPort starts at 1 with no port saved; unchecking automatic, picking the port and
        ' saving with OK must store the port and 0.
        Configurar(True)
        SaveSetting(Programa, "Config", "PortCOM", "")
        Using escaner As New Escaner("36.0 36.0"), f As New frmPuertoCOM
            f.Show()
            Assert.Contains(Escaner.Puerto, f.cboPuertos.Items.Cast(Of String))
            f.chkAutomatico.Checked = False
            f.cboPuertos.SelectedItem = Escaner.Puerto
            ' Aviso is used because the check's message may appear after the click has returned.
            Assert.EndsWith(Recurso.Dispositivo_conectado_en & " " & Escaner.Puerto, Escaner.Aviso(AddressOf f.cmdVerificar.PerformClick))
            Assert.EndsWith(Recurso.Configuracion_establecida, Responder(AddressOf f.cmdOK.PerformClick, DialogResult.OK).Single())
        End Using
        Assert.Equal(Escaner.Puerto, GetSetting(Programa, "Config", "PortCOM"))
        Assert.Equal("0", GetSetting(Programa, "Config", "AutoPort"))
        ' With automatic detection no port need be chosen.
        Using f As New frmPuertoCOM
            f.Show()
            f.chkAutomatico.Checked = True
            f.cboPuertos.SelectedIndex = -1
            Assert.EndsWith(Recurso.Configuracion_establecida, Responder(AddressOf f.cmdOK.PerformClick, DialogResult.OK).Single())
        End Using
        Assert.Equal("", GetSetting(Programa, "Config", "PortCOM"))
        Assert.Equal("1", GetSetting(Programa, "Config", "AutoPort"))
    End Sub

    <Fact>
    Public Sub PuertoCOM_da_otro_id_por_incompatible_y_un_puerto_sin_lineas_por_vacio()
        ' A device answering with id 00497 instead of the default 00496 is reported incompatible;
        ' one with no steps sends no lines and is reported as no scanner.
        Assert.EndsWith(Recurso.Dispositivo_incompatible_con_el_sistema, Comprobar("36.0 36.0", "00497"))
        Assert.EndsWith(Recurso.El_sistema_no_pudo_detectar_un_scanner_conectado, Comprobar(""))
    End Sub

    <Fact>
    Public Sub NeuroCalometro_sigue_al_escaner_del_puerto_guardado_y_guarda_el_umbral()
        AbrirBaseNueva()
        Configurar(False)
        Using escaner As New Escaner("36.5 36.0 1"), f As New frmNeuroCalometro
            f.Show()
            ' The sensor's Left is 295 plus an offset that follows the left minus right
            ' difference: 36.5 against 36.0 gives 295 + 111, 37.2 against 36.0 gives 295 + 266,
            ' and 36.0 against 36.5 gives 295 - 111.
            Assert.True(Escaner.Esperar(Function() f.picSensor.Left = 295 + 111))
            Assert.Equal({36.5, 36.0}, {Grados(f.lblTempIzq), Grados(f.lblTempDer)})
            Assert.Equal("Dispositivo conectado en " & Escaner.Puerto, f.toolState.Text)
            ' The alarm starts past any threshold (0.4 to 1.0) and stops under it.
            Dim suena = Function() CBool(GetType(frmNeuroCalometro).GetField("isPlay", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
            escaner.Enviar("37.2 36.0 1")
            ' A 1.2 difference is beyond 1.0, the highest threshold, so the alarm must be on
            ' whichever threshold is saved.
            Assert.True(Escaner.Esperar(Function() f.picSensor.Left = 295 + 266))
            Assert.True(suena())
            escaner.Enviar("36.0 36.5 1")
            Assert.True(Escaner.Esperar(Function() f.picSensor.Left = 295 - 111))
            Assert.False(suena())
            ' A line whose flag is not a number is dropped on the port's thread, and nothing escapes it.
            Dim errores As New StringWriter
            Dim consola = Console.Error
            Console.SetError(errores)
            Try
                escaner.Enviar("36.5 36.0 x")
                ' The wait ends once the labels show this line's temperatures, giving the port's
                ' thread time to reach the bad flag before standard error is checked.
                Assert.True(Escaner.Esperar(Function() Grados(f.lblTempIzq) = 36.5 AndAlso Grados(f.lblTempDer) = 36.0))
            Finally
                Console.SetError(consola)
            End Try
            Assert.DoesNotContain("FormatException", errores.ToString())
        End Using
        Using o As New frmNeuroCalometroOpciones
            o.Show()
            ' A new options form must read back 0.6 after the slider at 2 is saved with cmdNuevo,
            ' proving the threshold was stored.
            o.trackBarSound.Value = 2
            o.cmdNuevo.PerformClick()
        End Using
        Using o As New frmNeuroCalometroOpciones
            o.Show()
            Assert.Equal("0.6", o.lblInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Estabilizar_guarda_el_delta_de_30_lecturas_que_los_formularios_aplican_y_Restablecer_lo_vuelve_a_0()
        AbrirBaseNueva()
        Configurar(False)
        ' A fresh zeroed buffer keeps readings from earlier tests out of the stabiliser's average.
        arrayEstabilizarTemperaturas_3 = New Double(1, 45) {}
        Using escaner As New Escaner("36.4 36.0")
            Using f As New frmEstabilizarTemperaturas
                f.Show()
                Assert.True(Escaner.Esperar(Function() Grados(f.lblTempIzq) = 36.4 AndAlso Grados(f.lblTempDer) = 36.0))
                ' At 100 ms the 30 readings take about 3 seconds, well inside Esperar's 15.
                f.timerEstabilizador.Interval = 100
                Assert.EndsWith(Recurso.Estabilizacion_de_temperatura_correcta, Escaner.Aviso(AddressOf f.cmdOk.PerformClick))
                ' Readings of 36.4 and 36.0 differ by 0.4 and the stored delta is half of it, 0.2;
                ' the NeuroCalómetro then shows both sides moved 0.2 toward each other, 36.2 and
                ' 36.2.
                Assert.Equal(0.2, obtenerDelta(), 2)
            End Using
            Using f As New frmNeuroCalometro
                f.Show()
                Assert.True(Escaner.Esperar(Function() Grados(f.lblTempIzq) = 36.2 AndAlso Grados(f.lblTempDer) = 36.2))
            End Using
            Using f As New frmEstabilizarTemperaturas
                f.Show()
                Assert.EndsWith(Recurso.Estabilizador_restablecido, Responder(AddressOf f.mnuReestate.PerformClick, DialogResult.OK).Single())
            End Using
        End Using
        ' After Restablecer the stored delta is exactly 0.
        Assert.Equal(0.0, obtenerDelta())
    End Sub

    <Fact>
    Public Sub Las_medias_de_las_lecturas_dividen_por_las_lecturas_guardadas()
        ' With fresh zeroed buffers one reading of 36.0 must average to 36.0, which holds only if
        ' the sum is divided by the readings stored, one, and not by the buffer's length.
        arrayEstabilizarTemperaturas = New Double(1, 29) {}
        arrayEstabilizarTemperaturas_2 = New Double(1, 29) {}
        arrayEstabilizarTemperaturas_3 = New Double(1, 45) {}
        Assert.Equal(36.0, obtenerBufferTemp(True, 36.0))
        Assert.Equal(36.0, obtenerBufferTemp2(False, 36.0))
        Assert.Equal(36.0, obtenerBufferTemp3(True, 36.0))
    End Sub

    <Fact>
    Public Sub Verificador_busca_el_escaner_por_si_mismo_y_muestra_su_linea()
        Configurar(True)
        ' The form logs every reading into c:\logCYVINIX, which Mono takes as relative to the working folder.
        Directory.CreateDirectory("c:/logCYVINIX")
        Using escaner As New Escaner("36.4 36.0 1"), f As New frmverificador
            f.Show()
            ' With AutoPort 1 the form finds the device on its own and shows the raw line it
            ' receives, ending with the id 00496.
            Assert.True(Escaner.Esperar(Function() f.TextBox1.Text = "0,0,1,15478,15458,0,0,00496"))
            Assert.Equal(Recurso.Dispositivo_conectado_en & " " & Escaner.Puerto, f.toolState.Text)
        End Using
        ' The log must hold the same two values as the line shown.
        Assert.Contains("TI com;15478; TD com;15458;", File.ReadAllText("c:/logCYVINIX/LOG.txt"))
    End Sub
End Class
