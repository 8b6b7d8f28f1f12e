Imports System.Reflection
Imports TD500v3.My.Resources

''' <summary>The scanner stand-in (stubs/Scanner) on /dev/ttyUSB7, while it lives.</summary>
Public Class Escaner
    Implements IDisposable
    Public Const Puerto As String = "/dev/ttyUSB7"
    Private ReadOnly proceso As Process
    Private Declare Function kill Lib "libc" (pid As Integer, sig As Integer) As Integer

    ''' <summary>pasos: the device's steps, "left right flag" a line (stubs/Scanner/Escaner.vb).</summary>
    Public Sub New(pasos As String, Optional id As String = "00496")
        Assert.Contains("modemctl", Environment.GetEnvironmentVariable("LD_PRELOAD"))
        Dim archivo = Path.GetTempFileName()
        File.WriteAllText(archivo, pasos)
        Dim carpeta = AppDomain.CurrentDomain.BaseDirectory
        proceso = Process.Start("bash", String.Join(" ", Path.Combine(carpeta, "../../../../../stubs/Scanner/puerto.sh"), Puerto, Path.Combine(carpeta, "StandIns.Scanner.exe"), archivo, id))
        Lanzador.Avisos()
        Assert.True(Esperar(Function() File.Exists(Puerto)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        kill(proceso.Id, 15)
        proceso.WaitForExit(5000)
        Esperar(Function() Not File.Exists(Puerto))
    End Sub

    ''' <summary>Lets the forms run until condicion holds, at most 15 seconds; says whether it held.</summary>
    Public Shared Function Esperar(condicion As Func(Of Boolean)) As Boolean
        Dim limite = Now.AddSeconds(15)
        Do Until condicion()
            If Now > limite Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Runs accion, answers with OK the message box it shows (from any thread) and returns its text.</summary>
    Public Shared Function Aviso(accion As Action) As String
        Dim texto As String = Nothing
        Dim abierto = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   Dim dialogo = abierto()
                                   If dialogo Is Nothing OrElse texto IsNot Nothing Then Return
                                   texto = dialogo.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialogo)
                                   dialogo.DialogResult = DialogResult.OK
                               End Sub
        reloj.Start()
        accion()
        Assert.True(Esperar(Function() texto IsNot Nothing AndAlso abierto() Is Nothing))
        reloj.Stop()
        Return texto
    End Function
End Class

Public Class ScannerTests
    <Fact>
    Public Sub PuertoCOM_lista_el_puerto_del_escaner_lo_comprueba_y_lo_guarda()
        SaveSetting(Application.ProductName, "Config", "AutoPort", "0")
        Using escaner As New Escaner("36.0 36.0"), f As New frmPuertoCOM
            f.Show()
            Assert.Contains(Escaner.Puerto, f.cboPuertos.Items.Cast(Of String))
            f.cboPuertos.SelectedItem = Escaner.Puerto
            Assert.Equal(Recurso.Dispositivo_conectado_en & " " & Escaner.Puerto, Escaner.Aviso(AddressOf f.cmdVerificar.PerformClick))
            Assert.Equal(Recurso.Configuracion_establecida, Escaner.Aviso(AddressOf f.cmdOK.PerformClick))
        End Using
        Assert.Equal(Escaner.Puerto, GetSetting(Application.ProductName, "Config", "PortCOM"))
        Assert.Equal("0", GetSetting(Application.ProductName, "Config", "AutoPort"))
    End Sub
End Class
