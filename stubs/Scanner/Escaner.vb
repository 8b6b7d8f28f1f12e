' Stand-in for the scanner (issue 4): the device. Several times a second it prints a line in the
' format the forms read, "0,0,flag,left raw,right raw,0,0,id", with raw = (temperature + 273.16) / 0.02.
' Run: mono StandIns.Scanner.exe STEPS [ID]. STEPS is a text file, one step a line,
' "left right [flag]" in degrees ("." decimals, '#' starts a comment); it is read again after each
' pass, so editing it changes what the device sends. ID defaults to 00496.
Module Escaner
    Function Main(args As String()) As Integer
        If args(0) = "--lanzar" Then Return Lanzador.Lanzar(args(1), args.Skip(2).ToArray())
        Dim id As String = If(args.Length > 1, args(1), "00496")
        ' The port's closing ends the input from socat: the device then stops.
        Call New Thread(Sub()
                            Do While Console.In.Read() >= 0 : Loop
                            Environment.Exit(0)
                        End Sub) With {.IsBackground = True}.Start()
        Do
            For Each paso In File.ReadAllLines(args(0)).Where(Function(l) Not l.TrimStart().StartsWith("#"))
                Dim c = paso.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If c.Length < 2 Then Continue For
                Console.Out.Write(String.Join(",", "0", "0", If(c.Length > 2, c(2), "0"), Bruto(c(0)), Bruto(c(1)), "0", "0", id) & vbLf)
                Console.Out.Flush()
                Thread.Sleep(100)
            Next
            Thread.Sleep(100)
        Loop
    End Function

    Private Function Bruto(temperatura As String) As Integer
        Return CInt(Math.Round((Double.Parse(temperatura, Globalization.CultureInfo.InvariantCulture) + 273.16) / 0.02))
    End Function
End Module
