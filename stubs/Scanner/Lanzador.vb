' Stand-in for the scanner: what Windows' serial driver does and Mono's SerialPort does not.
' Mono never raises SerialPort.DataReceived; Avisos watches the SerialPorts of the open forms and,
' while one is open with bytes waiting, calls Mono's internal OnDataReceived on a worker thread,
' one call at a time per port, as .NET does. Lanzar runs the program with Avisos in its own domain.
Imports System.IO.Ports
Imports System.Reflection

Public Class Lanzador
    Private Shared ReadOnly ocupados As New HashSet(Of SerialPort)
    Private Shared hilo As Thread

    ''' <summary>Made by Lanzar in the program's domain, to start Avisos there.</summary>
    Public Sub New()
        Avisos()
    End Sub

    ''' <summary>Runs the program (TD500v3.exe) as its own entry assembly, with Avisos running.</summary>
    Public Shared Function Lanzar(programa As String, args As String()) As Integer
        programa = Path.GetFullPath(programa)
        Dim dominio = AppDomain.CreateDomain("programa", Nothing, New AppDomainSetup With {
            .ApplicationBase = Path.GetDirectoryName(programa), .ConfigurationFile = programa & ".config"})
        dominio.CreateInstanceFrom(GetType(Lanzador).Assembly.Location, GetType(Lanzador).FullName)
        Return dominio.ExecuteAssembly(programa, args)
    End Function

    ''' <summary>Starts raising DataReceived for the open forms' SerialPorts, in this domain.</summary>
    Public Shared Sub Avisos()
        If hilo IsNot Nothing Then Return
        hilo = New Thread(AddressOf Vigilar) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Private Shared Sub Vigilar()
        Do
            Thread.Sleep(20)
            Try
                For Each f In Application.OpenForms.Cast(Of Form).ToArray()
                    For Each campo In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(c) c.FieldType Is GetType(SerialPort))
                        Avisar(CType(campo.GetValue(f), SerialPort))
                    Next
                Next
            Catch ex As InvalidOperationException ' the form list changed meanwhile
            End Try
        Loop
    End Sub

    Private Shared Sub Avisar(puerto As SerialPort)
        Try
            If puerto Is Nothing OrElse Not puerto.IsOpen OrElse puerto.BytesToRead = 0 Then Return
        Catch ex As Exception ' closed meanwhile
            Return
        End Try
        SyncLock ocupados
            If Not ocupados.Add(puerto) Then Return
        End SyncLock
        ThreadPool.QueueUserWorkItem(
            Sub()
                Try
                    Dim args = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {SerialData.Chars}, Nothing)
                    GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing).Invoke(puerto, {args})
                Catch ex As TargetInvocationException
                    Console.Error.WriteLine(ex.InnerException)
                Finally
                    SyncLock ocupados
                        ocupados.Remove(puerto)
                    End SyncLock
                End Try
            End Sub)
    End Sub
End Class
