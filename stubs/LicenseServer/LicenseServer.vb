' Stand-in for the licence server (the web service src/WebServiceCYVINIX calls), the connectivity probe
' (IsConnectionAvailable) and the date page (fechainternet), none of which can be had here: a console
' program answering on http://127.0.0.1:8089/, where the program's settings point. It knows no licence
' and always refuses: no serial or code is valid (validador answers nothing), no serial has a type
' (tiporegistro answers nothing, never FULL) and none a licence or expiry date (obtengofecha,
' fechaexpira answer nothing). HelloWorld and the server date (fechaservidor) are answered for real;
' any GET gets a page with this machine's date, where fechainternet reads it, and time.
Imports System.Net
Imports <xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">

Module LicenseServer
    ReadOnly Dias As String() = {"Domingo", "Lunes", "Martes", "Miércoles", "Jueves", "Viernes", "Sábado"}
    ReadOnly Meses As String() = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}

    Sub Main()
        Dim escucha As New HttpListener
        escucha.Prefixes.Add("http://127.0.0.1:8089/")
        escucha.Start()
        Console.WriteLine("Licence server stand-in on http://127.0.0.1:8089/: it refuses every licence.")
        Do
            Dim contexto = escucha.GetContext()
            Try
                Dim texto As String
                If contexto.Request.HttpMethod = "POST" Then
                    contexto.Response.ContentType = "text/xml; charset=utf-8"
                    texto = Soap(XDocument.Load(contexto.Request.InputStream), contexto.Response).ToString()
                Else
                    contexto.Response.ContentType = "text/html; charset=utf-8"
                    texto = PaginaFecha(Date.Now)
                End If
                Dim datos = Text.Encoding.UTF8.GetBytes(texto)
                contexto.Response.OutputStream.Write(datos, 0, datos.Length)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                contexto.Response.StatusCode = 400
            End Try
            contexto.Response.Close()
        Loop
    End Sub

    ' A SOAP 1.1 call of the WebServiceCYVINIX namespace: the operation is the body's element.
    Function Soap(ByVal peticion As XDocument, ByVal respuesta As HttpListenerResponse) As XElement
        Dim operacion = peticion.Root.<soap:Body>.Elements().First()
        Dim nombre = operacion.Name.LocalName
        Console.WriteLine(nombre & "(" & String.Join(", ", operacion.Elements().Select(Function(p) p.Value)) & ")")
        Dim resultado As String
        Select Case If(operacion.Name.NamespaceName = "WebServiceCYVINIX", nombre, "")
            Case "HelloWorld"
                resultado = "Hello World"
            Case "fechaservidor"
                resultado = Date.Now.ToString("s")
            Case "validador", "tiporegistro", "obtengofecha", "fechaexpira"
                resultado = ""
            Case Else
                respuesta.StatusCode = 500
                Return <soap:Envelope><soap:Body><soap:Fault>
                           <faultcode>soap:Client</faultcode>
                           <faultstring>Server did not recognize the operation: <%= operacion.Name %></faultstring>
                       </soap:Fault></soap:Body></soap:Envelope>
        End Select
        Dim ns = XNamespace.Get("WebServiceCYVINIX")
        Return <soap:Envelope><soap:Body>
                   <<%= ns + (nombre & "Response") %>><<%= ns + (nombre & "Result") %>><%= resultado %></></>
               </soap:Body></soap:Envelope>
    End Function

    ' fechainternet reads 50 characters starting 33 after "fechaexacta": day name and day, then the
    ' month's name and, six characters after it, the year.
    Function PaginaFecha(ByVal hoy As Date) As String
        Return "<html><body><p class=""fechaexacta""><b>Fecha de hoy</b> " & Dias(hoy.DayOfWeek) & " " & hoy.ToString("dd") &
            " de " & Meses(hoy.Month - 1) & ", año " & hoy.Year & "</p><p class=""hora"">" & hoy.ToString("HH:mm:ss") & "</p></body></html>"
    End Function
End Module
