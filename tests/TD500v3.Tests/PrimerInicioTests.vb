''' <summary>The first start of the program itself: main() runs the two installers beside the exe, then asks for the language.</summary>
Public Class PrimerInicioTests
    <Fact>
    Public Sub El_primer_inicio_corre_los_dos_instaladores_y_espera_la_eleccion_del_idioma()
        ' A home of its own leaves the program no saved settings (Mono keeps them there): a first start.
        Dim casa = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim inicio As New ProcessStartInfo("mono", "TD500v3.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        inicio.EnvironmentVariables("HOME") = casa
        Using programa = Process.Start(inicio)
            ' Each installer's stand-in prints one line; an installer that failed would end the start at an error.
            Dim salida = Threading.Tasks.Task.Run(Function() programa.StandardOutput.ReadLine() & vbLf & programa.StandardOutput.ReadLine())
            Dim leida = salida.Wait(60000)
            Threading.Thread.Sleep(1000)
            Dim espera = Not programa.HasExited
            If espera Then programa.Kill()
            Assert.True(leida)
            Assert.Contains("USBDriverInstaller.exe -auto:", salida.Result)
            Assert.Contains("CRRedist2008_x86.msi:", salida.Result)
            Assert.True(espera)
        End Using
        Directory.Delete(casa, True)
    End Sub
End Class
