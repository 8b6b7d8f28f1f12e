Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text
Imports System.Management
Imports TD500v3.WebServiceCYVINIX


''' <summary>
''' Manages the application's licence state using a registry subkey under HKEY_CURRENT_USER, the
''' per-application settings store used by SaveSetting/GetSetting, and a web service.
''' code_instalation, code_registo and code_FECHA write a value only when none is stored, and
''' otherwise return the stored copy. code_FECHAINSTALACION writes the accepted-contract flag, a
''' start date and an offline allowance of 30. IsFull, IsTrial and PeriodoVencido first probe
''' connectivity with IsConnectionAvailable and CheckService. When both succeed they ask the server;
''' otherwise they fall back to values cached in the settings store, and dates are compared as
''' whole-day counts from FECHAJULIANA.
''' </summary>
Module M_Registro

    ''' <summary>
    ''' Set by PeriodoVencido from code_FECHA when the server's date and the local date fall on
    ''' different days.
    ''' </summary>
    Public FechaInstalacion As String
    Public JulianaFecha As String
    Public RequestCode As String
    Public InstallCode As String

    ''' <summary>
    ''' Single service proxy shared by every server call in this module: CheckService, OBTENGOCODE,
    ''' IsFull, IsTrial and PeriodoVencido.
    ''' </summary>
    Public ServidorWeb As New WebServiceCYVINIX.WebServiceCYVINIX

    Private BaseBoard As New ManagementObjectSearcher("SELECT * FROM Win32_BaseBoard")
    Private BoardInfo As New ManagementObject

    ''' <summary>
    ''' Downloads the page at the configured date URL with the country appended and decodes it as
    ''' UTF-8. It cuts a 50-character window after the "fechaexacta" marker and reads day, month and
    ''' year from it, then returns the day count from FECHAJULIANA with no time part.
    ''' </summary>
    Function fechainternet(ByVal pais As String) As String
        Dim cliente As New System.Net.WebClient
        Dim datos As Byte()
        datos = cliente.DownloadData(My.MySettings.Default.PaginaFecha & pais)
        Dim codigo As New System.Text.UTF8Encoding
        Dim Hora_Actual As String
        Dim indice As Integer
        Dim fechaact As String
        Dim DiaCompleto As String
        Dim MesCompleto As String
        Dim AnoCompleto As String

        Hora_Actual = codigo.GetString(datos)
        indice = InStr(Hora_Actual, "fechaexacta")
        ' InStr is 1-based and Substring is 0-based, so the window starts 33 characters past the
        ' first character of the marker.
        fechaact = Hora_Actual.Substring(indice + 32, 50)

        ' The day is the two characters at a fixed offset after whichever weekday name appears;
        ' each name's offset matches its own length, so "Lunes" uses +5. A later match overwrites
        ' an earlier one.
        If BuscarTexto(fechaact, "Lunes") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Lunes") + 5, 2)
        If BuscarTexto(fechaact, "Martes") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Martes") + 6, 2)
        If BuscarTexto(fechaact, "Miércoles") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Miércoles") + 9, 2)
        If BuscarTexto(fechaact, "Jueves") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Jueves") + 6, 2)
        If BuscarTexto(fechaact, "Viernes") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Viernes") + 7, 2)
        If BuscarTexto(fechaact, "Sábado") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Sábado") + 6, 2)
        If BuscarTexto(fechaact, "Domingo") = True Then DiaCompleto = fechaact.Substring(InStr(fechaact, "Domingo") + 7, 2)

        ' Each month name sets a two-digit month and takes a four-character year at a fixed offset
        ' after the name. These strings are converted to Integer when passed to FECHAJULIANA.
        If BuscarTexto(fechaact, "Enero") = True Then
            MesCompleto = "01"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Enero") + 10, 4)
        End If
        If BuscarTexto(fechaact, "Febrero") = True Then
            MesCompleto = "02"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Febrero") + 12, 4)
        End If
        If BuscarTexto(fechaact, "Marzo") = True Then
            MesCompleto = "03"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Marzo") + 10, 4)
        End If
        If BuscarTexto(fechaact, "Abril") = True Then
            MesCompleto = "04"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Abril") + 10, 4)
        End If
        If BuscarTexto(fechaact, "Mayo") = True Then
            MesCompleto = "05"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Mayo") + 9, 4)
        End If
        If BuscarTexto(fechaact, "Junio") = True Then
            MesCompleto = "06"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Junio") + 10, 4)
        End If
        If BuscarTexto(fechaact, "Julio") = True Then
            MesCompleto = "07"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Julio") + 10, 4)
        End If
        If BuscarTexto(fechaact, "Agosto") = True Then
            MesCompleto = "08"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Agosto") + 11, 4)
        End If
        If BuscarTexto(fechaact, "Septiembre") = True Then
            MesCompleto = "09"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Septiembre") + 15, 4)
        End If
        If BuscarTexto(fechaact, "Octubre") = True Then
            MesCompleto = "10"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Octubre") + 12, 4)
        End If
        If BuscarTexto(fechaact, "Noviembre") = True Then
            MesCompleto = "11"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Noviembre") + 14, 4)
        End If

        If BuscarTexto(fechaact, "Diciembre") = True Then
            MesCompleto = "12"
            AnoCompleto = fechaact.Substring(InStr(fechaact, "Diciembre") + 14, 4)
        End If



        fechainternet = FECHAJULIANA(AnoCompleto, MesCompleto, DiaCompleto, 0)

    End Function

    ''' <summary>
    ''' Queries all Win32_Processor instances and returns the ProcessorId of the last one
    ''' enumerated. It returns "" when there are none, and "Error" when reading the property throws,
    ''' for example when its value is Nothing.
    ''' </summary>
    Public Function datosmother() As String

        Dim My_Query As ManagementClass = New ManagementClass("Win32_Processor")
        Dim My_objectCollection As ManagementObjectCollection = My_Query.GetInstances
        Dim My_object As ManagementObject
        Dim serial As String = ""
        For Each My_object In My_objectCollection
            Try
                serial = My_object.Properties("ProcessorId").Value.ToString
            Catch ex As Exception
                serial = "Error"
            End Try
        Next
        Return serial

    End Function
    ''' <summary>
    ''' Returns the SHA-1 of the UTF-8 bytes of the input as 40 uppercase hex characters, two per
    ''' byte of the 20-byte hash.
    ''' </summary>
    Public Function generarClaveSHA1(ByVal cadena As String) As String
        'declaramos una variable de tipo string
        Dim result As String
        'codificamos la cadena usando UTF8 y la convertimos a Bytes
        Dim encoding = New UTF8Encoding
        Dim data() As Byte = encoding.GetBytes(cadena)
        'creamos una instancia del SHA1 provider
        Dim sha1 = New SHA1CryptoServiceProvider
        'encriptamos los datos
        Dim encryptedData() As Byte
        encryptedData = sha1.ComputeHash(data)
        Dim sb As New StringBuilder
        Dim i As Integer
        'Guardamos el resultado en una variable
        'StringBuilder y devolvemos el resultado
        'como tipo string.
        For i = 0 To encryptedData.Length - 1
            ' ToString("x") drops the leading zero, so bytes below 16 are padded by hand: 0x0A
            ' gives "0" + "a", which becomes "0A" after ToUpper.
            If encryptedData(i) < &H10 Then
                sb.Append("0")

            End If
            sb.Append(encryptedData(i).ToString("x"))

        Next
        result = sb.ToString().ToUpper
        Return result

    End Function
    ''' <summary>
    ''' Turns a clock time into a fraction of a day after adding the local zone's base UTC offset,
    ''' hours and minutes both, to the hour. With an offset of -5:00, 12:00:00 gives H = 7 and a
    ''' result of 7/24 ≈ 0.2917.
    ''' </summary>
    Function TUC(ByVal H As Integer, ByVal M As Integer, ByVal S As Integer) As Double
        H = H + TimeZoneInfo.Local.BaseUtcOffset.Hours() + TimeZoneInfo.Local.BaseUtcOffset.Minutes
        TUC = (H) / 24 + M / 1440 + S / 86400
    End Function
    ''' <summary>
    ''' Turns a day count back into a "D/M/Y" string using whole-number truncation with Fix. It
    ''' starts from the day count minus the same constant FECHAJULIANA adds, then derives a year and
    ''' then a month with the 365.25 and 30.6001 factors.
    ''' </summary>
    Function FECHAGREGORIANA(ByVal JF As Integer) As String
        Dim DIA As Integer
        Dim MES As Integer
        Dim Año As Integer

        Dim a As Double
        Dim b As Double
        a = JF - 1720996
        b = (a / 4 / 366) + ((a - (a / 4)) / 365)
        Año = Fix(a / 4 / 366) + Fix((a - (a / 4)) / 365)
        a = (b - Año) * 365.25 / 30.6001
        MES = Fix((b - Año) * 365.25 / 30.6001)
        DIA = Fix((a - MES) * 30.6001)



        FECHAGREGORIANA = DIA & "/" & MES & "/" & Año

    End Function
    ''' <summary>
    ''' Returns a whole-day count, plus the TUC argument, so consecutive dates differ by one and two
    ''' dates can be compared numerically. Example for 15 Jan 2024: the year becomes 2023 and the
    ''' month 13, so 1720996 - 20 + 5 + 738900 + 428 + 15 = 2460324.
    ''' </summary>
    Function FECHAJULIANA(ByVal AÑO As Integer, ByVal MES As Integer, ByVal DIA As Integer, ByVal TUC As Integer) As Double

        ' January and February are counted as months 13 and 14 of the previous year, so a leap day
        ' falls at the end of the counted year and the month term stays monotonic.
        If MES > 3 Or MES = 3 Then
            MES = MES
            AÑO = AÑO
            DIA = DIA
            TUC = TUC
        Else
            AÑO = AÑO - 1
            MES = MES + 12
            DIA = DIA
            TUC = TUC
        End If


        FECHAJULIANA = 1720996 - Fix(AÑO / 100) + Fix(AÑO / 400) + Fix(365.25 * AÑO) + Fix(30.6001 * (MES + 1)) + DIA + TUC

    End Function
    ''' <summary>
    ''' Returns "" when the subkey is absent. If the subkey exists but has no REQUEST value, the
    ''' default 0 comes back as "0".
    ''' </summary>
    Function OBTENGOREQUEST() As String
        Dim k As RegistryKey
        Dim sSubKey As String

        sSubKey = "Software\Microsoft\DALSATIX"
        k = My.Computer.Registry.CurrentUser.OpenSubKey(sSubKey)
        OBTENGOREQUEST = ""
        If k IsNot Nothing Then
            OBTENGOREQUEST = k.GetValue("REQUEST", 0)
            Call k.Close()
        End If


    End Function
    ''' <summary>
    ''' Unlike OBTENGOREQUEST, this returns "0" both when the subkey is absent and when FECHA is
    ''' missing.
    ''' </summary>
    Function OBTENGOFECHA() As String
        Dim k As RegistryKey
        Dim sSubKey As String

        sSubKey = "Software\Microsoft\DALSATIX"
        k = My.Computer.Registry.CurrentUser.OpenSubKey(sSubKey)
        OBTENGOFECHA = 0
        If k IsNot Nothing Then
            OBTENGOFECHA = k.GetValue("FECHA", 0)
            Call k.Close()
        End If


    End Function
    ''' <summary>
    ''' CreateSubKey opens the subkey if it already exists, so calling this repeatedly is harmless.
    ''' </summary>
    Sub CrearKey()
        Dim sSubKey As String
        sSubKey = "Software\Microsoft\DALSATIX"
        My.Computer.Registry.CurrentUser.CreateSubKey(sSubKey)

    End Sub
    ''' <summary>
    ''' Returns False when the subkey is absent. Otherwise it returns True unless the REQUEST value
    ''' read back is Nothing.
    ''' </summary>
    Function regristo_app() As Boolean

        Dim k As RegistryKey
        Dim sSubKey As String
        Dim s As String
        sSubKey = "Software\Microsoft\DALSATIX"
        k = My.Computer.Registry.CurrentUser.OpenSubKey(sSubKey)

        If Not k Is Nothing Then
            s = k.GetValue("REQUEST", 0)
            k.Close()
            If s Is Nothing Then
                regristo_app = False
            Else
                regristo_app = True
            End If
        Else
            regristo_app = False
        End If


    End Function
    ''' <summary>
    ''' Stores cadena as CODE only when no CODE exists; "0" is the marker for a missing value
    ''' because it is GetValue's default here. An existing CODE is returned unchanged. The settings
    ''' store always receives cadena, even when a different CODE was already in the registry.
    ''' </summary>
    Function code_instalation(ByVal cadena As String) As String
        Dim k As RegistryKey
        Dim sSubKey As String
        Dim s As String
        sSubKey = "Software\Microsoft\DALSATIX"
        k = My.Computer.Registry.CurrentUser.OpenSubKey(sSubKey)


        If Not k Is Nothing Then
            s = k.GetValue("CODE", 0)
            k.Close()
            If s <> "0" Then
                code_instalation = s
            Else
                ' Registry.SetValue creates the subkey if needed, so this branch and the one for a
                ' missing subkey do the same thing.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "CODE", cadena)
                code_instalation = cadena
            End If
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "CODE", cadena)
            code_instalation = cadena
        End If
        SaveSetting(My.Application.Info.Title, "InstallCode", "InstallCode", cadena)

    End Function
    ''' <summary>
    ''' Stores the SHA-1 of cadena as REQUEST the first time only, and mirrors it to the settings
    ''' store at that point. Later calls return the stored hash whatever cadena is.
    ''' </summary>
    Function code_registo(ByVal cadena As String) As String
        Dim k As RegistryKey
        Dim sSubKey As String
        Dim s As String
        sSubKey = "Software\Microsoft\DALSATIX"
        k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sSubKey)


        If Not k Is Nothing Then
            s = k.GetValue("REQUEST", 0)
            k.Close()
            If s <> "0" Then
                code_registo = s
            Else
                Dim clave As String
                clave = generarClaveSHA1(cadena)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "REQUEST", clave)
                SaveSetting(My.Application.Info.Title, "RequestCode", "RequestCode", clave)
                code_registo = clave
            End If
        Else
            Dim clave As String
            clave = generarClaveSHA1(cadena)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "REQUEST", clave)
            SaveSetting(My.Application.Info.Title, "RequestCode", "RequestCode", clave)
            code_registo = clave
        End If
    End Function
    ''' <summary>
    ''' Same first-write-wins pattern for FECHAINSTALACION, using "0" as the missing marker. As in
    ''' code_instalation, the settings copy is always overwritten with cadena.
    ''' </summary>
    Function code_FECHA(ByVal cadena As String) As String
        Dim k As RegistryKey
        Dim sSubKey As String
        Dim s As String
        sSubKey = "Software\Microsoft\DALSATIX"
        k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sSubKey)


        If Not k Is Nothing Then
            s = k.GetValue("FECHAINSTALACION", 0)
            k.Close()
            If s <> "0" Then
                code_FECHA = s
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "FECHAINSTALACION", cadena)
                code_FECHA = cadena
            End If
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "FECHAINSTALACION", cadena)
            code_FECHA = cadena
        End If
        SaveSetting(My.Application.Info.Title, "FechaInstalacion", "FechaInstalacion", cadena)
    End Function
    ''' <summary>
    ''' Both branches write the same values to the registry and the settings store: AceptaContrato
    ''' "1", FECHA set to cadena, and DiasLicencia "30". Calling this therefore resets the offline
    ''' start allowance that PeriodoVencido counts down.
    ''' </summary>
    Sub code_FECHAINSTALACION(ByVal cadena As String)
        Dim k As RegistryKey
        Dim sSubKey As String
        sSubKey = "Software\Microsoft\DALSATIX"
        k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sSubKey)


        If Not k Is Nothing Then
            k.Close()
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "AceptaContrato", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "FECHA", cadena)
            SaveSetting(My.Application.Info.Title, "Fecha", "Fecha", cadena)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "DiasLicencia", "30")
            SaveSetting(My.Application.Info.Title, "DiasLicencia", "DiasLicencia", "30")
            SaveSetting(My.Application.Info.Title, "AceptaContrato", "AceptaContrato", "1")
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "DiasLicencia", "30")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "AceptaContrato", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "FECHA", cadena)
            SaveSetting(My.Application.Info.Title, "Fecha", "Fecha", cadena)
            SaveSetting(My.Application.Info.Title, "DiasLicencia", "DiasLicencia", "30")
            SaveSetting(My.Application.Info.Title, "AceptaContrato", "AceptaContrato", "1")

        End If

    End Sub
    ''' <summary>
    ''' True when Busqueda occurs anywhere in Texto; InStr returns 0 when it does not.
    ''' </summary>
    Function BuscarTexto(ByVal Texto As String, ByVal Busqueda As String) As Boolean
        If InStr(1, Texto, Busqueda) > 0 Then
            BuscarTexto = True
        Else
            BuscarTexto = False
        End If
    End Function

    ''' <summary>
    ''' Requests the configured probe URL and reports True on any response. Any exception while
    ''' getting the response gives False, but the URI is built before the Try, so a malformed
    ''' setting throws to the caller.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean

        Dim objWebReq As System.Net.WebRequest
        Dim objResp As System.Net.WebResponse
        objWebReq = System.Net.WebRequest.Create(New System.Uri(My.MySettings.Default.SondaConexion))
        Try
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            IsConnectionAvailable = True

        Catch ex As Exception

            objWebReq = Nothing
            IsConnectionAvailable = False

        End Try


    End Function


    ''' <summary>
    ''' Passes S straight to the service's validador method and returns its reply; errors from the
    ''' service propagate to the caller.
    ''' </summary>
    Public Function OBTENGOCODE(ByVal S As String) As String

        OBTENGOCODE = ServidorWeb.validador(S)

    End Function



    ''' <summary>
    ''' Registered requires three things: AceptaContrato "1" in the registry subkey, a non-empty
    ''' InstallCode in the settings store, and AceptaContrato "1" in the settings store. A missing
    ''' subkey or any exception gives False.
    ''' </summary>
    Public Function IsRegistrado() As Boolean
        Try

            Dim k As RegistryKey
            Dim sSubKey As String
            Dim contrato As String
            Dim CODAPP As String

            sSubKey = "Software\Microsoft\DALSATIX"
            k = My.Computer.Registry.CurrentUser.OpenSubKey(sSubKey)

            If k IsNot Nothing Then
                contrato = k.GetValue("AceptaContrato", 0)
                k.Close()
                If contrato <> "1" Then
                    IsRegistrado = False
                Else
                    CODAPP = GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", "")

                    Dim aceptaContrato As String

                    aceptaContrato = GetSetting(My.Application.Info.Title, "AceptaContrato", "AceptaContrato", "")

                    If CODAPP <> "" And aceptaContrato = "1" Then
                        IsRegistrado = True
                    Else
                        IsRegistrado = False
                    End If

                End If

            Else
                IsRegistrado = False
            End If
        Catch ex As Exception
            IsRegistrado = False
        End Try

    End Function
    ''' <summary>
    ''' Calls HelloWorld only as a reachability test; any exception, such as a timeout or SOAP
    ''' fault, counts as unavailable.
    ''' </summary>
    Public Function CheckService() As Boolean
        Try
            ServidorWeb.HelloWorld()
            CheckService = True
        Catch ex As Exception
            CheckService = False
        End Try

    End Function

    ''' <summary>
    ''' The Boolean results are converted to the declared String type, so callers get "True" or
    ''' "False". Every branch first passes the cached InstallCode to code_instalation so a registry
    ''' CODE exists.
    ''' </summary>
    Public Function IsFull() As String


        If IsConnectionAvailable() = True Then
            Dim INSTALCODE As String = GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", "")
            code_instalation(INSTALCODE)

            If CheckService() Then
                ' The server's answer is used only when both the network probe and the service
                ' check succeed; otherwise the cached "Tipo" setting decides.
                Dim tipo As String = ServidorWeb.tiporegistro(INSTALCODE)

                If tipo = "FULL" Then
                    IsFull = True
                Else
                    IsFull = False

                End If

            Else
                code_instalation(INSTALCODE)
                If GetSetting(My.Application.Info.Title, "Tipo", "Tipo", "") = "FULL" Then
                    IsFull = True
                Else
                    IsFull = False
                End If
            End If

        Else

            code_instalation(GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", ""))
            If GetSetting(My.Application.Info.Title, "Tipo", "Tipo", "") = "FULL" Then
                IsFull = True
            Else
                IsFull = False
            End If

        End If

    End Function

    ''' <summary>
    ''' Same decision path as IsFull, but it tests for "TRIAL" and returns a real Boolean.
    ''' </summary>
    Public Function IsTrial() As Boolean

        If IsConnectionAvailable() = True Then
            Dim INSTALCODE As String = GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", "")
            code_instalation(INSTALCODE)

            If CheckService() Then
                Dim tipo As String = ServidorWeb.tiporegistro(INSTALCODE)

                If tipo = "TRIAL" Then
                    IsTrial = True
                Else
                    IsTrial = False

                End If

            Else
                code_instalation(INSTALCODE)
                If GetSetting(My.Application.Info.Title, "Tipo", "Tipo", "") = "TRIAL" Then
                    IsTrial = True
                Else
                    IsTrial = False
                End If
            End If

        Else

            code_instalation(GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", ""))
            If GetSetting(My.Application.Info.Title, "Tipo", "Tipo", "") = "TRIAL" Then

                IsTrial = True
            Else
                IsTrial = False
            End If

        End If
    End Function

    ''' <summary>
    ''' Cached values are read up front because the offline branch depends on them. Online with the
    ''' service up, it caches the server's expiry and licence dates and resets the offline allowance
    ''' to 30. Online with the service down, nothing is assigned and the result is False.
    ''' </summary>
    Public Function PeriodoVencido() As Boolean
        Dim Dias As String = GetSetting(My.Application.Info.Title, "DiasLicencia", "DiasLicencia", "")
        Dim Venc As String = GetSetting(My.Application.Info.Title, "Expira", "Expira", "")
        Dim FechaL As String = GetSetting(My.Application.Info.Title, "Licencia", "Licencia", "")
        Dim Tipo As String = GetSetting(My.Application.Info.Title, "Tipo", "Tipo", "")
        Dim Codin As String = GetSetting(My.Application.Info.Title, "InstallCode", "InstallCode", "")

        If IsConnectionAvailable() = True Then
            If CheckService() Then
                ' Convert.ToDateTime parses with the current culture, so the server's date strings
                ' must use an order that culture accepts.
                Dim FechaLic As Date = Convert.ToDateTime(ServidorWeb.obtengofecha(Codin))
                Dim FechaServer As Date = Convert.ToDateTime(ServidorWeb.fechaservidor("FECHA"))
                Dim FechaExpira As Date = Convert.ToDateTime(ServidorWeb.fechaexpira(Codin))
                Dim JFVENC As String = FECHAJULIANA(Year(FechaExpira), Month(FechaExpira), DateAndTime.Day(FechaExpira), 0)
                Dim JFNOW As String = FECHAJULIANA(Year(FechaServer), Month(FechaServer), DateAndTime.Day(FechaServer), 0)
                Dim JFHOY As String = FECHAJULIANA(Year(Now), Month(Now), DateAndTime.Day(Now), 0)
                ' When the server's date and the local clock fall on the same day, expiry is
                ' checked directly.
                If JFNOW = JFHOY Then
                    If CInt(JFVENC) > CInt(JFHOY) Then
                        PeriodoVencido = False
                    Else
                        PeriodoVencido = True

                    End If
                Else

                    ' The install records are rewritten with the server's day count and date
                    ' before the expiry check, so they follow the server rather than the local
                    ' clock.
                    code_FECHAINSTALACION(JFNOW)
                    FechaInstalacion = code_FECHA(DateAndTime.Day(FechaServer) & "/" & Month(FechaServer) & "/" & Year(FechaServer))

                    ' Expired when the expiry day count is not after today's local day count. An
                    ' expiry of 2460324 against today 2460324 is expired; against 2460323 it is
                    ' not.
                    If CInt(JFVENC) > CInt(JFHOY) Then
                        PeriodoVencido = False
                    Else
                        PeriodoVencido = True
                    End If
                End If


                SaveSetting(My.Application.Info.Title, "DiasLicencia", "DiasLicencia", "30")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "DiasLicencia", "30")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "Expira", FechaExpira)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "Licencia", DateAndTime.Day(FechaLic) & "/" & Month(FechaLic) & "/" & Year(FechaLic))
                ' Tipo is cached as "TRIAL" after every successful online check, whatever
                ' tiporegistro would report. The cached value is what IsFull and IsTrial read when
                ' offline.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "Tipo", "TRIAL")
                SaveSetting(My.Application.Info.Title, "Expira", "Expira", FechaExpira)
                SaveSetting(My.Application.Info.Title, "Licencia", "Licencia", DateAndTime.Day(FechaLic) & "/" & Month(FechaLic) & "/" & Year(FechaLic))
                SaveSetting(My.Application.Info.Title, "Tipo", "Tipo", "TRIAL")
            End If

        Else

            ' Without cached licence data the user is asked to connect; no value is assigned, so
            ' the result is False.
            If FechaL = "" Or Venc = "" Or Tipo = "" Then
                Dim msj As New Frm_msj_error2
                msj.Label1.Text = "Conecte su equipo a internet para actualizar sus datos de registro "
                msj.ShowDialog()

            Else
                Dim FechaLic As Date = Convert.ToDateTime(FechaL)
                ' Today's date is rebuilt as "d/M/yyyy" text and parsed back, so the time of day
                ' is dropped; the parse relies on the current culture accepting that order.
                Dim FechaServer As Date = Convert.ToDateTime(DateAndTime.Day(Now) & "/" & Month(Now) & "/" & Year(Now))
                Dim FechaExpira As Date = Convert.ToDateTime(Venc)
                Dim JFVENC As String = FECHAJULIANA(Year(FechaExpira), Month(FechaExpira), DateAndTime.Day(FechaExpira), 0)
                Dim JFHOY As String = FECHAJULIANA(Year(FechaServer), Month(FechaServer), DateAndTime.Day(FechaServer), 0)


                ' A used-up allowance counts as expired regardless of the expiry date, and it is
                ' not decremented further.
                If CInt(Dias) = 0 Then
                    PeriodoVencido = True
                Else

                    If CInt(JFVENC) > CInt(JFHOY) Then
                        PeriodoVencido = False
                    Else
                        PeriodoVencido = True

                    End If
                    ' Each offline check uses one start: "30" becomes 29, which is saved to both
                    ' stores and shown in the message.
                    Dim nd As Integer = CInt(Dias) - 1

                    SaveSetting(My.Application.Info.Title, "DiasLicencia", "DiasLicencia", nd)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\DALSATIX", "DiasLicencia", CStr(nd))


                    Dim msj As New Frm_msj_error2
                    msj.Label1.Text = "Dispone de " & nd & " inicios sin conexion"
                    msj.ShowDialog()

                End If


            End If



        End If


    End Function

End Module
