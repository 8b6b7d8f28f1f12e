' A SOAP-over-HTTP client for a remote service whose operations take plain strings and integers
' and always return a single string. Each remote operation has three parts. A blocking function
' passes the operation name and an ordered argument array to the base class's Invoke. A pair of
' Async overloads starts the same call through InvokeAsync. A private callback turns the base
' class's completion data into that operation's typed Completed event. The constructor reads the
' endpoint from application settings, and the shadowed Url and UseDefaultCredentials properties
' share one flag, so that default credentials switched on automatically for a localhost endpoint
' are switched off again when the URL moves to another host.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceCYVINIX
    
    ''' <summary>
    ''' The binding attribute fixes the SOAP binding name and XML namespace used by every operation
    ''' below. The base SoapHttpClientProtocol serialises each request, posts it to Url,
    ''' deserialises the reply and throws a SoapException when the server answers with a fault.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceCYVINIXSoap", [Namespace]:="WebServiceCYVINIX")>  _
    Public Class WebServiceCYVINIX
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for HelloWorld, created on the first Async call and reused
        ''' afterwards; the same pattern holds for each field below. It is a SendOrPostCallback
        ''' because the base class posts completion through the synchronization context captured
        ''' when the call started, so in a UI application the Completed event is raised on the
        ''' thread that started the call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fechaservidorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private validadorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fechaexpiraOperationCompleted As System.Threading.SendOrPostCallback
        
        Private obtengofechaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tiporegistroOperationCompleted As System.Threading.SendOrPostCallback
        
        Private nuevoserialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private activarserialfullOperationCompleted As System.Threading.SendOrPostCallback
        
        Private activarserialtrialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private desactivarserialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private serialporvencerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private idescaneoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GuardaLecturas has its own delegate like the others; the delegates are never shared, so
        ''' each callback raises only its own operation's event.
        ''' </summary>
        Private GuardaLecturasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when UseDefaultCredentials was assigned through the shadowed setter or when the
        ''' constructor's endpoint is not local; False only after the constructor switched
        ''' credentials on automatically for a localhost endpoint. The Url setter clears credentials
        ''' only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint URL from application settings; the assignment runs through the
        ''' shadowed Url setter below, not straight into the base property.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TD200_v2_4_ar_com_galleto_www_WebServiceCYVINIX
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set True at once, so later Url changes never
                ' alter UseDefaultCredentials and it keeps the base class's value.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides: this logic runs only when the property is reached through
        ''' this type, while code holding a SoapHttpClientProtocol reference sets the base Url
        ''' directly and skips the credential reset.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three tests pass: the current URL is
                ' local, the credentials were switched on automatically, and the new URL is not
                ' local. Example: moving from localhost port 8080 to another host clears them;
                ' moving to localhost port 9000 keeps them. AndAlso short-circuits, so the new
                ' value is parsed as a Uri only when the first two tests pass, and a malformed
                ' value then throws before the URL changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; assigning through
                    ' the shadowed setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is stored last because the test above has to see the old URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even False or the value already held, marks the choice as explicit,
        ''' after which Url changes leave it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once for every completed Async call of the matching operation and
        ''' carries the result, error, cancellation flag and user state. Visual Basic backs each
        ''' event with a hidden field named after it plus "Event", and the callbacks test that
        ''' field.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event fechaservidorCompleted As fechaservidorCompletedEventHandler
        
        Public Event validadorCompleted As validadorCompletedEventHandler
        
        Public Event fechaexpiraCompleted As fechaexpiraCompletedEventHandler
        
        Public Event obtengofechaCompleted As obtengofechaCompletedEventHandler
        
        Public Event tiporegistroCompleted As tiporegistroCompletedEventHandler
        
        Public Event nuevoserialCompleted As nuevoserialCompletedEventHandler
        
        Public Event activarserialfullCompleted As activarserialfullCompletedEventHandler
        
        Public Event activarserialtrialCompleted As activarserialtrialCompletedEventHandler
        
        Public Event desactivarserialCompleted As desactivarserialCompletedEventHandler
        
        Public Event serialporvencerCompleted As serialporvencerCompletedEventHandler
        
        Public Event idescaneoCompleted As idescaneoCompletedEventHandler
        
        Public Event GuardaLecturasCompleted As GuardaLecturasCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped style: the request body is one element named after the
        ''' operation in the WebServiceCYVINIX namespace, with one child element per parameter named
        ''' after that parameter, and the first argument is the SOAPAction header value. Renaming
        ''' the function or its parameters therefore changes what is sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/HelloWorld", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke looks up this method's description by the name string, so the string must
            ' equal the function's name. New Object(-1) {} is a zero-length array, because an
            ' upper bound of -1 gives no elements. The call blocks until the reply arrives or the
            ' request times out.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' results(0) holds the operation's return value; a Nothing element converts to Nothing
            ' rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; completion is still reported through HelloWorldCompleted.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Lazily creates the cached delegate so that repeated calls reuse one instance.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once. The base class sends the request in the background and later posts
            ' OnHelloWorldOperationCompleted with an InvokeCompletedEventArgs. Failures arrive in
            ' its Error property instead of being thrown here, and the base class rejects a second
            ' pending call that reuses the same non-Nothing user state.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured synchronization context. Testing the backing field first means
        ''' nothing is built when no handler is attached.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so this cast holds
                ' for every completion it posts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged; handlers must
                ' check Error and Cancelled before relying on the result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/fechaservidor", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fechaservidor(ByVal s As String) As String
            ' The single argument travels as a child element named s, taken from the parameter
            ' name.
            Dim results() As Object = Me.Invoke("fechaservidor", New Object() {s})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fechaservidorAsync(ByVal s As String)
            Me.fechaservidorAsync(s, Nothing)
        End Sub
        
        Public Overloads Sub fechaservidorAsync(ByVal s As String, ByVal userState As Object)
            If (Me.fechaservidorOperationCompleted Is Nothing) Then
                Me.fechaservidorOperationCompleted = AddressOf Me.OnfechaservidorOperationCompleted
            End If
            ' Same asynchronous path as HelloWorld, with s as the only element of the argument
            ' array.
            Me.InvokeAsync("fechaservidor", New Object() {s}, Me.fechaservidorOperationCompleted, userState)
        End Sub
        
        Private Sub OnfechaservidorOperationCompleted(ByVal arg As Object)
            If (Not (Me.fechaservidorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fechaservidorCompleted(Me, New fechaservidorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/validador", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function validador(ByVal serial As String) As String
            ' The serial string is sent as a child element named serial.
            Dim results() As Object = Me.Invoke("validador", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub validadorAsync(ByVal serial As String)
            Me.validadorAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub validadorAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.validadorOperationCompleted Is Nothing) Then
                Me.validadorOperationCompleted = AddressOf Me.OnvalidadorOperationCompleted
            End If
            ' The serial goes in the same one-element array as in the blocking call, so both paths
            ' send identical requests.
            Me.InvokeAsync("validador", New Object() {serial}, Me.validadorOperationCompleted, userState)
        End Sub
        
        Private Sub OnvalidadorOperationCompleted(ByVal arg As Object)
            If (Not (Me.validadorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments are built only after the handler check above.
                RaiseEvent validadorCompleted(Me, New validadorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/fechaexpira", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fechaexpira(ByVal serial As String) As String
            ' Same single-serial request shape as validador; only the operation name and
            ' SOAPAction differ.
            Dim results() As Object = Me.Invoke("fechaexpira", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fechaexpiraAsync(ByVal serial As String)
            Me.fechaexpiraAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub fechaexpiraAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.fechaexpiraOperationCompleted Is Nothing) Then
                Me.fechaexpiraOperationCompleted = AddressOf Me.OnfechaexpiraOperationCompleted
            End If
            Me.InvokeAsync("fechaexpira", New Object() {serial}, Me.fechaexpiraOperationCompleted, userState)
        End Sub
        
        Private Sub OnfechaexpiraOperationCompleted(ByVal arg As Object)
            If (Not (Me.fechaexpiraCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fechaexpiraCompleted(Me, New fechaexpiraCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/obtengofecha", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtengofecha(ByVal serial As String) As String
            ' Same single-serial request shape; the returned string is handed back without any
            ' parsing.
            Dim results() As Object = Me.Invoke("obtengofecha", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub obtengofechaAsync(ByVal serial As String)
            Me.obtengofechaAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub obtengofechaAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.obtengofechaOperationCompleted Is Nothing) Then
                Me.obtengofechaOperationCompleted = AddressOf Me.OnobtengofechaOperationCompleted
            End If
            Me.InvokeAsync("obtengofecha", New Object() {serial}, Me.obtengofechaOperationCompleted, userState)
        End Sub
        
        Private Sub OnobtengofechaOperationCompleted(ByVal arg As Object)
            If (Not (Me.obtengofechaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent obtengofechaCompleted(Me, New obtengofechaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/tiporegistro", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tiporegistro(ByVal serial As String) As String
            ' Same single-serial request shape; any interpretation of the returned string is left
            ' to the caller.
            Dim results() As Object = Me.Invoke("tiporegistro", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub tiporegistroAsync(ByVal serial As String)
            Me.tiporegistroAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub tiporegistroAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.tiporegistroOperationCompleted Is Nothing) Then
                Me.tiporegistroOperationCompleted = AddressOf Me.OntiporegistroOperationCompleted
            End If
            Me.InvokeAsync("tiporegistro", New Object() {serial}, Me.tiporegistroOperationCompleted, userState)
        End Sub
        
        Private Sub OntiporegistroOperationCompleted(ByVal arg As Object)
            If (Not (Me.tiporegistroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tiporegistroCompleted(Me, New tiporegistroCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/nuevoserial", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function nuevoserial(ByVal serial As String, ByVal ID_PROFESIONAL As Integer, ByVal activar As String, ByVal fechalicencia As String, ByVal fechaexprira As String, ByVal tipo As String) As String
            ' The array order must match the function's parameter order, because the base class
            ' pairs values with parameters by position: six values, where ID_PROFESIONAL is
            ' serialised as an integer and the other five as strings. The parameter fechaexprira
            ' becomes the element name exactly as spelled, so renaming it changes the request.
            Dim results() As Object = Me.Invoke("nuevoserial", New Object() {serial, ID_PROFESIONAL, activar, fechalicencia, fechaexprira, tipo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub nuevoserialAsync(ByVal serial As String, ByVal ID_PROFESIONAL As Integer, ByVal activar As String, ByVal fechalicencia As String, ByVal fechaexprira As String, ByVal tipo As String)
            ' Forwards the same six values in the same order, with Nothing as user state.
            Me.nuevoserialAsync(serial, ID_PROFESIONAL, activar, fechalicencia, fechaexprira, tipo, Nothing)
        End Sub
        
        Public Overloads Sub nuevoserialAsync(ByVal serial As String, ByVal ID_PROFESIONAL As Integer, ByVal activar As String, ByVal fechalicencia As String, ByVal fechaexprira As String, ByVal tipo As String, ByVal userState As Object)
            If (Me.nuevoserialOperationCompleted Is Nothing) Then
                Me.nuevoserialOperationCompleted = AddressOf Me.OnnuevoserialOperationCompleted
            End If
            ' The argument array matches the blocking call's array element for element.
            Me.InvokeAsync("nuevoserial", New Object() {serial, ID_PROFESIONAL, activar, fechalicencia, fechaexprira, tipo}, Me.nuevoserialOperationCompleted, userState)
        End Sub
        
        Private Sub OnnuevoserialOperationCompleted(ByVal arg As Object)
            If (Not (Me.nuevoserialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string reaches handlers through the typed event arguments instead of
                ' a return value.
                RaiseEvent nuevoserialCompleted(Me, New nuevoserialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/activarserialfull", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function activarserialfull(ByVal serial As String) As String
            ' Same single-serial request shape as the other serial operations.
            Dim results() As Object = Me.Invoke("activarserialfull", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub activarserialfullAsync(ByVal serial As String)
            Me.activarserialfullAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub activarserialfullAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.activarserialfullOperationCompleted Is Nothing) Then
                Me.activarserialfullOperationCompleted = AddressOf Me.OnactivarserialfullOperationCompleted
            End If
            Me.InvokeAsync("activarserialfull", New Object() {serial}, Me.activarserialfullOperationCompleted, userState)
        End Sub
        
        Private Sub OnactivarserialfullOperationCompleted(ByVal arg As Object)
            If (Not (Me.activarserialfullCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent activarserialfullCompleted(Me, New activarserialfullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/activarserialtrial", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function activarserialtrial(ByVal serial As String, ByVal fechalicencia As String, ByVal fechaexprira As String) As String
            ' Three string values in parameter order: serial, fechalicencia, fechaexprira.
            Dim results() As Object = Me.Invoke("activarserialtrial", New Object() {serial, fechalicencia, fechaexprira})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub activarserialtrialAsync(ByVal serial As String, ByVal fechalicencia As String, ByVal fechaexprira As String)
            Me.activarserialtrialAsync(serial, fechalicencia, fechaexprira, Nothing)
        End Sub
        
        Public Overloads Sub activarserialtrialAsync(ByVal serial As String, ByVal fechalicencia As String, ByVal fechaexprira As String, ByVal userState As Object)
            If (Me.activarserialtrialOperationCompleted Is Nothing) Then
                Me.activarserialtrialOperationCompleted = AddressOf Me.OnactivarserialtrialOperationCompleted
            End If
            ' Same three-element array as the blocking call.
            Me.InvokeAsync("activarserialtrial", New Object() {serial, fechalicencia, fechaexprira}, Me.activarserialtrialOperationCompleted, userState)
        End Sub
        
        Private Sub OnactivarserialtrialOperationCompleted(ByVal arg As Object)
            If (Not (Me.activarserialtrialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent activarserialtrialCompleted(Me, New activarserialtrialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/desactivarserial", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desactivarserial(ByVal serial As String) As String
            ' Same single-serial request shape.
            Dim results() As Object = Me.Invoke("desactivarserial", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub desactivarserialAsync(ByVal serial As String)
            Me.desactivarserialAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub desactivarserialAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.desactivarserialOperationCompleted Is Nothing) Then
                Me.desactivarserialOperationCompleted = AddressOf Me.OndesactivarserialOperationCompleted
            End If
            Me.InvokeAsync("desactivarserial", New Object() {serial}, Me.desactivarserialOperationCompleted, userState)
        End Sub
        
        Private Sub OndesactivarserialOperationCompleted(ByVal arg As Object)
            If (Not (Me.desactivarserialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cancellation flag and user state pass through, so handlers can tell which
                ' pending call finished.
                RaiseEvent desactivarserialCompleted(Me, New desactivarserialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/serialporvencer", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function serialporvencer() As String
            ' Takes no arguments, so like HelloWorld it sends a zero-length array.
            Dim results() As Object = Me.Invoke("serialporvencer", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub serialporvencerAsync()
            Me.serialporvencerAsync(Nothing)
        End Sub
        
        Public Overloads Sub serialporvencerAsync(ByVal userState As Object)
            If (Me.serialporvencerOperationCompleted Is Nothing) Then
                Me.serialporvencerOperationCompleted = AddressOf Me.OnserialporvencerOperationCompleted
            End If
            ' Zero-length argument array again; the user state is the only value that
            ' distinguishes concurrent calls.
            Me.InvokeAsync("serialporvencer", New Object(-1) {}, Me.serialporvencerOperationCompleted, userState)
        End Sub
        
        Private Sub OnserialporvencerOperationCompleted(ByVal arg As Object)
            If (Not (Me.serialporvencerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent serialporvencerCompleted(Me, New serialporvencerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/idescaneo", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function idescaneo(ByVal serial As String) As String
            ' Same single-serial request shape.
            Dim results() As Object = Me.Invoke("idescaneo", New Object() {serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub idescaneoAsync(ByVal serial As String)
            Me.idescaneoAsync(serial, Nothing)
        End Sub
        
        Public Overloads Sub idescaneoAsync(ByVal serial As String, ByVal userState As Object)
            If (Me.idescaneoOperationCompleted Is Nothing) Then
                Me.idescaneoOperationCompleted = AddressOf Me.OnidescaneoOperationCompleted
            End If
            Me.InvokeAsync("idescaneo", New Object() {serial}, Me.idescaneoOperationCompleted, userState)
        End Sub
        
        Private Sub OnidescaneoOperationCompleted(ByVal arg As Object)
            If (Not (Me.idescaneoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent idescaneoCompleted(Me, New idescaneoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("WebServiceCYVINIX/GuardaLecturas", RequestNamespace:="WebServiceCYVINIX", ResponseNamespace:="WebServiceCYVINIX", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuardaLecturas(ByVal tipoescaneo As String, ByVal serial As String, ByVal ID_escaneo As Integer, ByVal ID_PROFESIONAL As Integer, ByVal fecha As String, ByVal tipo As String, ByVal id_orden As Integer, ByVal id_vector As Integer, ByVal VERTEBRA As String, ByVal TEMP_I As String, ByVal TEMP_D As String, ByVal distancia As String) As String
            ' Twelve values in parameter order. Four of them (ID_escaneo, ID_PROFESIONAL,
            ' id_orden, id_vector) are serialised as integers, and the other eight as strings.
            ' Changing the function signature without changing this array would put values under
            ' the wrong elements.
            Dim results() As Object = Me.Invoke("GuardaLecturas", New Object() {tipoescaneo, serial, ID_escaneo, ID_PROFESIONAL, fecha, tipo, id_orden, id_vector, VERTEBRA, TEMP_I, TEMP_D, distancia})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GuardaLecturasAsync(ByVal tipoescaneo As String, ByVal serial As String, ByVal ID_escaneo As Integer, ByVal ID_PROFESIONAL As Integer, ByVal fecha As String, ByVal tipo As String, ByVal id_orden As Integer, ByVal id_vector As Integer, ByVal VERTEBRA As String, ByVal TEMP_I As String, ByVal TEMP_D As String, ByVal distancia As String)
            ' Forwards all twelve values unchanged, with Nothing as user state.
            Me.GuardaLecturasAsync(tipoescaneo, serial, ID_escaneo, ID_PROFESIONAL, fecha, tipo, id_orden, id_vector, VERTEBRA, TEMP_I, TEMP_D, distancia, Nothing)
        End Sub
        
        Public Overloads Sub GuardaLecturasAsync(ByVal tipoescaneo As String, ByVal serial As String, ByVal ID_escaneo As Integer, ByVal ID_PROFESIONAL As Integer, ByVal fecha As String, ByVal tipo As String, ByVal id_orden As Integer, ByVal id_vector As Integer, ByVal VERTEBRA As String, ByVal TEMP_I As String, ByVal TEMP_D As String, ByVal distancia As String, ByVal userState As Object)
            If (Me.GuardaLecturasOperationCompleted Is Nothing) Then
                Me.GuardaLecturasOperationCompleted = AddressOf Me.OnGuardaLecturasOperationCompleted
            End If
            ' The array must stay identical in order and length to the one in GuardaLecturas so
            ' that both paths send the same request.
            Me.InvokeAsync("GuardaLecturas", New Object() {tipoescaneo, serial, ID_escaneo, ID_PROFESIONAL, fecha, tipo, id_orden, id_vector, VERTEBRA, TEMP_I, TEMP_D, distancia}, Me.GuardaLecturasOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuardaLecturasOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuardaLecturasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This is the last per-operation callback, and it follows the same pattern: it
                ' builds the typed arguments only when a handler is attached.
                RaiseEvent GuardaLecturasCompleted(Me, New GuardaLecturasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with
        ''' this user state; the matching Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or empty input returns False without parsing, so the constructor and setter
            ' can pass an unset URL.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for relative or malformed strings, and the
            ' exception propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL without an explicit port reports its scheme's default port: 80 for http or 443
            ' for https. Both are below 1024, so such URLs never count as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host or port is treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
