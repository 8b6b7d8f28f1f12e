' Stand-in for the two Windows installers that ship beside the exe and that main() runs on the first
' start: Drivers Scanner\USBDriverInstaller.exe (the scanner's USB driver) and CRRedist2008_x86.msi (the
' Crystal Reports runtime). Neither can be had or run here; the build copies this program beside the exe
' under both names. It says which installer it stands for and installs nothing.
Module Instalador
    Sub Main(ByVal args As String())
        Dim llamada = IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location) & " " & String.Join(" ", args)
        Console.WriteLine("Stand-in for " & llamada.Trim() & ": nothing is installed on this machine.")
    End Sub
End Module
