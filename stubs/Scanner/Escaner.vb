' Stand-in for the scanner: the device. It runs all the time and, several times a second,
' sends every port open on it (puerto.sh joins each opening of the port to its Unix socket) a line
' in the format the forms read, "0,0,flag,left raw,right raw,0,0,id", with
' raw = (temperature + 273.16) / 0.02. Like a serial port, a port reads only what is sent while open.
' Run: mono StandIns.Scanner.exe SOCKET STEPS [ID]. STEPS is a text file, one step a line,
' "left right [flag]" in degrees ("." decimals, '#' starts a comment); it is read again after each
' pass, so editing it changes what the device sends. ID defaults to 00496.
Imports System.Net.Sockets
Imports Mono.Unix

Module Escaner
    Private ReadOnly abiertos As New List(Of Socket)

    Function Main(args As String()) As Integer
        If args(0) = "--lanzar" Then Return Lanzador.Lanzar(args(1), args.Skip(2).ToArray())
        Dim id As String = If(args.Length > 2, args(2), "00496")
        Dim escucha As New UnixListener(args(0))
        escucha.Start()
        Call New Thread(Sub()
                            Do
                                Dim puerto = escucha.AcceptSocket()
                                SyncLock abiertos
                                    abiertos.Add(puerto)
                                End SyncLock
                            Loop
                        End Sub) With {.IsBackground = True}.Start()
        Do
            For Each paso In File.ReadAllLines(args(1)).Where(Function(l) Not l.TrimStart().StartsWith("#"))
                Dim c = paso.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If c.Length < 2 Then Continue For
                Enviar(String.Join(",", "0", "0", If(c.Length > 2, c(2), "0"), Bruto(c(0)), Bruto(c(1)), "0", "0", id) & vbLf)
                Thread.Sleep(100)
            Next
            Thread.Sleep(100)
        Loop
    End Function

    Private Function Bruto(temperatura As String) As Integer
        Return CInt(Math.Round((Double.Parse(temperatura, Globalization.CultureInfo.InvariantCulture) + 273.16) / 0.02))
    End Function

    ''' <summary>Sends the line to each open port; a port closed meanwhile (socat ends its side) is let go.</summary>
    Private Sub Enviar(linea As String)
        SyncLock abiertos
            For Each puerto In abiertos.ToArray()
                Try
                    If puerto.Poll(0, SelectMode.SelectRead) AndAlso puerto.Available = 0 Then Throw New SocketException()
                    puerto.Send(Text.Encoding.ASCII.GetBytes(linea))
                Catch ex As SocketException
                    puerto.Close()
                    abiertos.Remove(puerto)
                End Try
            Next
        End SyncLock
    End Sub
End Module
