' Holds the program's shared state and its startup and data-access helpers. main() runs first: it
' applies the saved language, handles the first-run installs and restart, and makes sure the
' bundled database exists. It then resolves the database path, stores it in stringConexionSQL and
' locks old clinical histories. Each data helper opens its own connection from stringConexionSQL,
' so they only work after main has set it. They report failures through msgError plus a sentinel
' result (0, "<<error>>" or True). procesarLecturas compacts the raw capture buffer
' arrayTemperaturas into arrayTemperaturasObtenidas and leaves the copied count in iNd.
Imports System.Data.SQLite
Imports System.IO

Partial Module modFunctions

    Public Const versionScanner As String = "00496"

    Public saveOK As Boolean

    Public userLogIn As String

    Public idUserLogIn As Integer

    Public idPacienteSeleccionado As Integer

    Public servidorSQLite As String

    Public databaseSQLite As String

    Public userSQLite As String

    Public passwordSQLite As String

    Public msgError As String ' Aquí se carga el mensaje de error si es que lo hubiera en el acceso a datos, realizando una determinada acción en la base de datos.

    Public numError As Integer

    ''' <summary>
    ''' Used by procesarLecturas as its write cursor; after a successful call it equals the number
    ''' of reading pairs copied, which is also the column count of arrayTemperaturasObtenidas.
    ''' </summary>
    Public iNd As Integer

    ''' <summary>
    ''' Set by main to "data source=" followed by the database path; every helper below builds a new
    ''' SQLiteConnection from it.
    ''' </summary>
    Public stringConexionSQL As String
   
    Public nombreAplicacion As String

    Public puertoConfigurado As String
   
    Public contArrayEstabilizadorIZQ As Integer

    Public contArrayEstabilizadorDER As Integer

    Public contArrayEstabilizadorIZQ_2 As Integer

    Public contArrayEstabilizadorDER_2 As Integer

    Public contArrayEstabilizadorIZQ_3 As Integer

    Public contArrayEstabilizadorDER_3 As Integer

    Public fosaIZQobtenida As Double

    Public fosaDERobtenida As Double

    Public Const grafPropTotal As Double = 100
    Public Const grafPropLumbar As Double = 136
    Public Const grafPropCervical As Double = 85
    Public Const grafPropTotalLineas As Double = 150
    Public Const grafPropLumbarLineas As Double = 200
    Public Const grafPropCervicalLineas As Double = 150

    Public Const regulador1 As Double = 0.02
    Public Const regulador2 As Double = 273.16

    Public corregirvector_I As Boolean

    Public corregirvector_D As Boolean

    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 21 strings, indices 0 through 20.
    ''' </summary>
    Public lista As String() = New String(20) {}

    ''' <summary>
    ''' Two rows by 30 columns (indices 0 to 29).
    ''' </summary>
    Public arrayEstabilizarTemperaturas As Double(,) = New Double(1, 29) {}

    Public arrayEstabilizarTemperaturas_2 As Double(,) = New Double(1, 29) {}

    ''' <summary>
    ''' Two rows by 46 columns, wider than the other two stabilization buffers.
    ''' </summary>
    Public arrayEstabilizarTemperaturas_3 As Double(,) = New Double(1, 45) {}

    ' Este array almacena los valores de las Temperaturas de los histeresis de un proceso de Estabilización. El primer elemento de la primera dimensión almacena las temperaturas del lado Izquierdo. El primer elemento de la segunda dimensión almacena las temperaturas lado Derecho. Las temperaturas promedio que finalmente se obtienen se encuentran almacenadas en las coordenadas (0,0) y (1,0) de este array.

    Public arrayTempEscaneo_total As Double(,) = New Double(1, 25) {}

    ''' <summary>
    ''' Two rows by 7 columns.
    ''' </summary>
    Public arrayTempEscaneo_lumbar As Double(,) = New Double(1, 6) {}

    ''' <summary>
    ''' Two rows by 9 columns.
    ''' </summary>
    Public arrayTempEscaneo_cervical As Double(,) = New Double(1, 8) {}

    ''' <summary>
    ''' Raw capture buffer of 2000 column pairs; procesarLecturas counts a column as a reading only
    ''' when both rows are non-zero, so a zero in either row marks an empty slot.
    ''' </summary>
    Public arrayTemperaturas As Double(,) = New Double(1, 1999) {}

    ''' <summary>
    ''' Starts at 100 columns, but procesarLecturas replaces it with an array sized exactly to the
    ''' valid readings, so its length changes per scan.
    ''' </summary>
    Public arrayTemperaturasObtenidas As Double(,) = New Double(1, 99) {}
    ' Array en el cual se almacenan los datos de temperaturas y tiempos obtenidos luego cuando se ejecute un escaneo. Además, se utiliza para reportar el gráfico.

    Public S1_I_Obtenido As Double
    ''' <summary>
    ''' Each level has a paired _I and _D field, matching the _I and _D columns of the lecturas
    ''' table in the schema script below.
    ''' </summary>
    Public S1_D_Obtenido As Double
    Public L5_I_Obtenido As Double
    Public L5_D_Obtenido As Double
    Public L4_I_Obtenido As Double
    Public L4_D_Obtenido As Double
    Public L3_I_Obtenido As Double
    Public L3_D_Obtenido As Double
    Public L2_I_Obtenido As Double
    Public L2_D_Obtenido As Double
    Public L1_I_Obtenido As Double
    Public L1_D_Obtenido As Double
    Public T12_I_Obtenido As Double
    Public T12_D_Obtenido As Double
    Public T11_I_Obtenido As Double
    Public T11_D_Obtenido As Double
    Public T10_I_Obtenido As Double
    Public T10_D_Obtenido As Double
    Public T9_I_Obtenido As Double
    Public T9_D_Obtenido As Double
    Public T8_I_Obtenido As Double
    Public T8_D_Obtenido As Double
    Public T7_I_Obtenido As Double
    Public T7_D_Obtenido As Double
    Public T6_I_Obtenido As Double
    Public T6_D_Obtenido As Double
    Public T5_I_Obtenido As Double
    Public T5_D_Obtenido As Double
    Public T4_I_Obtenido As Double
    Public T4_D_Obtenido As Double
    Public T3_I_Obtenido As Double
    Public T3_D_Obtenido As Double
    Public T2_I_Obtenido As Double
    Public T2_D_Obtenido As Double
    Public T1_I_Obtenido As Double
    Public T1_D_Obtenido As Double
    Public C7_I_Obtenido As Double
    Public C7_D_Obtenido As Double
    Public C6_I_Obtenido As Double
    Public C6_D_Obtenido As Double
    Public C5_I_Obtenido As Double
    Public C5_D_Obtenido As Double
    Public C4_I_Obtenido As Double
    Public C4_D_Obtenido As Double
    Public C3_I_Obtenido As Double
    Public C3_D_Obtenido As Double
    Public C2_I_Obtenido As Double
    Public C2_D_Obtenido As Double
    Public C1_I_Obtenido As Double
    Public C1_D_Obtenido As Double
    Public Atlas_I_Obtenido As Double
    Public Atlas_D_Obtenido As Double
    ''' <summary>
    ''' One value per level, matching the unsuffixed level columns of the lecturas table.
    ''' </summary>
    Public difS1Obtenido As Double
    Public difL5Obtenido As Double
    Public difL4Obtenido As Double
    Public difL3Obtenido As Double
    Public difL2Obtenido As Double
    Public difL1Obtenido As Double
    Public difT12Obtenido As Double
    Public difT11Obtenido As Double
    Public difT10Obtenido As Double
    Public difT9Obtenido As Double
    Public difT8Obtenido As Double
    Public difT7Obtenido As Double
    Public difT6Obtenido As Double
    Public difT5Obtenido As Double
    Public difT4Obtenido As Double
    Public difT3Obtenido As Double
    Public difT2Obtenido As Double
    Public difT1Obtenido As Double
    Public difC7Obtenido As Double
    Public difC6Obtenido As Double
    Public difC5Obtenido As Double
    Public difC4Obtenido As Double
    Public difC3Obtenido As Double
    Public difC2Obtenido As Double
    Public difC1Obtenido As Double
    Public difAtlasObtenido As Double
    Public prom_Izq As Double
    Public prom_der As Double
    Public checkLineasObtenido As Integer

    ''' <summary>
    ''' Schema script with seven CREATE TABLE statements separated by semicolons.
    ''' historias_clinicas.Bloqueado is the flag main sets, and configuraciones.Estabilizacion is
    ''' the value obtenerDelta reads. The statements have no IF NOT EXISTS, so running them against
    ''' a database that already has these tables fails on the first one.
    ''' </summary>
    Private stringCreateTablesSQLite As String = "CREATE TABLE `configuraciones` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`Estabilizacion` DECIMAL(12,2) NOT NULL); " & vbCrLf &
        "CREATE TABLE `historias_clinicas` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE," & vbCrLf &
        "`ID_Paciente` INT(11) NOT NULL,`Fecha` DATETIME NOT NULL, " & vbCrLf &
        "`Bloqueado` INT(11) NOT NULL); " & vbCrLf &
        "CREATE TABLE `lecturas` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`ID_HC` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Paciente` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Orden` INT(11) NOT NULL, " & vbCrLf &
        "`Fecha` DATETIME NOT NULL, " & vbCrLf &
        "`Tipo` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`S1` FLOAT NOT NULL, " & vbCrLf &
        "`L5` FLOAT NOT NULL, " & vbCrLf &
        "`L4` FLOAT NOT NULL, " & vbCrLf &
        "`L3` FLOAT NOT NULL, " & vbCrLf &
        "`L2` FLOAT NOT NULL, " & vbCrLf &
        "`L1` FLOAT NOT NULL, " & vbCrLf &
        "`T12` FLOAT NOT NULL, " & vbCrLf &
        "`T11` FLOAT NOT NULL, " & vbCrLf &
        "`T10` FLOAT NOT NULL, " & vbCrLf &
        "`T9` FLOAT NOT NULL, " & vbCrLf &
        "`T8` FLOAT NOT NULL, " & vbCrLf &
        "`T7` FLOAT NOT NULL, " & vbCrLf &
        "`T6` FLOAT NOT NULL, " & vbCrLf &
        "`T5` FLOAT NOT NULL, " & vbCrLf &
        "`T4` FLOAT NOT NULL, " & vbCrLf &
        "`T3` FLOAT NOT NULL, " & vbCrLf &
        "`T2` FLOAT NOT NULL, " & vbCrLf &
        "`T1` FLOAT NOT NULL, " & vbCrLf &
        "`C7` FLOAT NOT NULL, " & vbCrLf &
        "`C6` FLOAT NOT NULL, " & vbCrLf &
        "`C5` FLOAT NOT NULL, " & vbCrLf &
        "`C4` FLOAT NOT NULL, " & vbCrLf &
        "`C3` FLOAT NOT NULL, " & vbCrLf &
        "`C2` FLOAT NOT NULL, " & vbCrLf &
        "`C1` FLOAT NOT NULL, " & vbCrLf &
        "`Atlas` FLOAT NOT NULL, " & vbCrLf &
        "`S1_I` FLOAT NOT NULL, " & vbCrLf &
        "`L5_I` FLOAT NOT NULL, " & vbCrLf &
        "`L4_I` FLOAT NOT NULL, " & vbCrLf &
        "`L3_I` FLOAT NOT NULL, " & vbCrLf &
        "`L2_I` FLOAT NOT NULL, " & vbCrLf &
        "`L1_I` FLOAT NOT NULL, " & vbCrLf &
        "`T12_I` FLOAT NOT NULL, " & vbCrLf &
        "`T11_I` FLOAT NOT NULL, " & vbCrLf &
        "`T10_I` FLOAT NOT NULL, " & vbCrLf &
        "`T9_I` FLOAT NOT NULL, " & vbCrLf &
        "`T8_I` FLOAT NOT NULL, " & vbCrLf &
        "`T7_I` FLOAT NOT NULL, " & vbCrLf &
        "`T6_I` FLOAT NOT NULL, " & vbCrLf &
        "`T5_I` FLOAT NOT NULL, " & vbCrLf &
        "`T4_I` FLOAT NOT NULL, " & vbCrLf &
        "`T3_I` FLOAT NOT NULL, " & vbCrLf &
        "`T2_I` FLOAT NOT NULL, " & vbCrLf &
        "`T1_I` FLOAT NOT NULL, " & vbCrLf &
        "`C7_I` FLOAT NOT NULL, " & vbCrLf &
        "`C6_I` FLOAT NOT NULL, " & vbCrLf &
        "`C5_I` FLOAT NOT NULL, " & vbCrLf &
        "`C4_I` FLOAT NOT NULL, " & vbCrLf &
        "`C3_I` FLOAT NOT NULL, " & vbCrLf &
        "`C2_I` FLOAT NOT NULL, " & vbCrLf &
        "`C1_I` FLOAT NOT NULL, " & vbCrLf &
        "`Atlas_I` FLOAT NOT NULL, " & vbCrLf &
        "`S1_D` FLOAT NOT NULL, " & vbCrLf &
        "`L5_D` FLOAT NOT NULL, " & vbCrLf &
        "`L4_D` FLOAT NOT NULL, " & vbCrLf &
        "`L3_D` FLOAT NOT NULL, " & vbCrLf &
        "`L2_D` FLOAT NOT NULL, " & vbCrLf &
        "`L1_D` FLOAT NOT NULL, " & vbCrLf &
        "`T12_D` FLOAT NOT NULL, " & vbCrLf &
        "`T11_D` FLOAT NOT NULL, " & vbCrLf &
        "`T10_D` FLOAT NOT NULL, " & vbCrLf &
        "`T9_D` FLOAT NOT NULL, " & vbCrLf &
        "`T8_D` FLOAT NOT NULL, " & vbCrLf &
        "`T7_D` FLOAT NOT NULL, " & vbCrLf &
        "`T6_D` FLOAT NOT NULL, " & vbCrLf &
        "`T5_D` FLOAT NOT NULL, " & vbCrLf &
        "`T4_D` FLOAT NOT NULL, " & vbCrLf &
        "`T3_D` FLOAT NOT NULL, " & vbCrLf &
        "`T2_D` FLOAT NOT NULL, " & vbCrLf &
        "`T1_D` FLOAT NOT NULL, " & vbCrLf &
        "`C7_D` FLOAT NOT NULL, " & vbCrLf &
        "`C6_D` FLOAT NOT NULL, " & vbCrLf &
        "`C5_D` FLOAT NOT NULL, " & vbCrLf &
        "`C4_D` FLOAT NOT NULL, " & vbCrLf &
        "`C3_D` FLOAT NOT NULL, " & vbCrLf &
        "`C2_D` FLOAT NOT NULL, " & vbCrLf &
        "`C1_D` FLOAT NOT NULL, " & vbCrLf &
        "`Atlas_D` FLOAT NOT NULL); " & vbCrLf &
        "CREATE TABLE `lecturas_obtenidas` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`ID_HC` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Paciente` INT(11) NOT NULL, " & vbCrLf &
        "`Fecha` DATETIME NOT NULL, " & vbCrLf &
        "`Tipo` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`NumeroLectura` INT(11) NOT NULL, " & vbCrLf &
        "`NumeroImagen` INT(11) NOT NULL, " & vbCrLf &
        "`Indice` INT(11) NOT NULL, " & vbCrLf &
        "`TempIZQ` FLOAT NOT NULL, " & vbCrLf &
        "`TempDER` FLOAT NOT NULL); " & vbCrLf &
        "CREATE TABLE `pacientes` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`Nombre` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`Sexo` VARCHAR(10) NOT NULL, " & vbCrLf &
        "`Dni` VARCHAR(10) NOT NULL, " & vbCrLf &
        "`Nacimiento` DATETIME DEFAULT NULL, " & vbCrLf &
        "`Direccion` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Localidad` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Provincia` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Telefono` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Mail` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Observaciones` TEXT DEFAULT NULL); " & vbCrLf &
        "CREATE TABLE `profesionales` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`Nombre` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`Matricula` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Direccion` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Localidad` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Provincia` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Telefono` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Mail` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Especialidad` VARCHAR(100) DEFAULT NULL, " & vbCrLf &
        "`Silueta` INT(11) DEFAULT NULL); " & vbCrLf &
        "CREATE TABLE `tratamientos` (`ID` INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE,`ID_HC` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Paciente` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Profesional` INT(11) NOT NULL, " & vbCrLf &
        "`ID_Tipo` INT(11) NOT NULL, " & vbCrLf &
        "`Fecha` DATETIME NOT NULL, " & vbCrLf &
        "`OCC` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`S` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`I_I` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`I_D` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`L5` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`L4` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`L3` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`L2` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`L1` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D12` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D11` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D10` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D9` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D8` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D7` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D6` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D5` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D4` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D3` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D2` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`D1` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C7` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C6` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C5` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C4` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C3` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C2` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`C1` VARCHAR(100) NOT NULL, " & vbCrLf &
        "`Observaciones` TEXT DEFAULT NULL, " & vbCrLf &
        "`NoAsiste` INT(11) NOT NULL); "

    ''' <summary>
    ''' Two passes over the 2000-column buffer: the first counts valid columns and checks the
    ''' per-type minimum, and the second copies them in order into a freshly sized result. Minimums
    ''' are 100 for "total", 70 for "cervical" and 80 for "lumbar"; any other type string has no
    ''' minimum. Example: 1500 valid columns on a "lumbar" scan pass (1500 &gt;= 80), so the result
    ''' becomes 2 x 1500 and iNd ends at 1500. Returns False when there are too few readings or
    ''' anything throws.
    ''' </summary>
    Public Function procesarLecturas(ByVal tipoEscaneo As String) As Boolean
        Try
            Dim contador As Integer = 0
            Dim i As Integer
            For i = 0 To 1999
                ' And evaluates both sides; a column is counted only when both the left and the
                ' right value are non-zero, so a real reading of exactly 0 on either side is
                ' dropped.
                If Not arrayTemperaturas(0, i) = 0 And Not arrayTemperaturas(1, i) = 0 Then
                    contador += 1
                End If
            Next

            Select Case tipoEscaneo
                Case "total"
                    If contador < 100 Then
                        Return False
                    End If
                Case "cervical"
                    If contador < 70 Then
                        Return False
                    End If
                Case "lumbar"
                    If contador < 80 Then
                        Return False
                    End If
            End Select

            ' ReDim without Preserve discards the previous contents; an upper bound of contador -
            ' 1 gives exactly contador columns.
            ReDim arrayTemperaturasObtenidas(1, contador - 1)
            ' iNd is module-level, so it must be reset before it is reused as the write index.
            iNd = 0

            For i = 0 To 1999
                If Not arrayTemperaturas(0, i) = 0 And Not arrayTemperaturas(1, i) = 0 Then
                    arrayTemperaturasObtenidas(0, iNd) = arrayTemperaturas(0, i)
                    arrayTemperaturasObtenidas(1, iNd) = arrayTemperaturas(1, i)
                    iNd += 1
                End If
            Next

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Encodes the image as JPEG bytes; returns Nothing when Save throws, so callers must check for
    ''' Nothing before storing the result.
    ''' </summary>
    Public Function imageToBytes(ByVal Imagen As Image) As Byte()
        Dim ms As New MemoryStream()
        Try
            Imagen.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the driver installer from the "Drivers Scanner" folder beside the executable with the
    ''' -auto argument and blocks until it exits. There is no Try here; if the file is missing,
    ''' Process.Start throws and the error reaches main's generic catch, which ends the application.
    ''' </summary>
    Public Sub instalarDriversEscaner()
        Dim ruta As String = Application.StartupPath
        Dim proceso As New Process()
        proceso.StartInfo.FileName = ruta & "\Drivers Scanner\USBDriverInstaller.exe"
        proceso.StartInfo.Arguments = "-auto"
        proceso.Start()
        proceso.WaitForExit()
    End Sub

    ''' <summary>
    ''' Launches the .msi package stored beside the executable and blocks until it finishes;
    ''' failures propagate to the caller the same way as in instalarDriversEscaner.
    ''' </summary>
    Public Sub instalarCrystalReports()
        Dim ruta As String = Application.StartupPath
        Dim proceso As New Process()
        proceso.StartInfo.FileName = ruta & "\CRRedist2008_x86.msi"
        proceso.Start()
        proceso.WaitForExit()
    End Sub

    ''' <summary>The database main() opens: the one chosen with frmConexionBaseDatos, or else the bundled one.</summary>
    Public Function rutaBaseDatos() As String
        ' Reads the VB settings store under the product name; when no "Path" is saved, it falls
        ' back to database.sqlite in the all-users application-data folder, the same file main
        ' seeds from resources.
        Return GetSetting(Application.ProductName, "Config", "Path", My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\database.sqlite")
    End Function

    ''' <summary>
    ''' Startup sequence; the order matters because the culture must be set before any resource
    ''' string is shown, and stringConexionSQL must be set before any helper runs. Returns True only
    ''' after the database path checks out and the lock update succeeds. Every failure shows a
    ''' message, calls Application.Exit and returns False. The first-run path also returns False
    ''' after restarting, so callers should stop whenever this returns False.
    ''' </summary>
    Public Function main() As Boolean
        Try
            ' Defaults to "es-AR" when no language is saved; a culture name .NET does not
            ' recognize throws and ends in the generic catch.
            Dim idioma As String = GetSetting(Application.ProductName, "Config", "Idioma", "es-AR")
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(idioma)
            nombreAplicacion = Application.ProductName

            Dim rutaBD As String = ""
            Dim primeraVez As String = GetSetting(Application.ProductName, "Config", "First", "1")

            ' A numeric "First" other than 1 means normal startup; a non-numeric value aborts the
            ' application.
            If IsNumeric(primeraVez) Then
                If Convert.ToInt32(primeraVez) = 1 Then
                    instalarDriversEscaner()
                    instalarCrystalReports()
                    Dim frm As New frmIdioma()
                    frm.Text = My.Resources.Recurso.Iniciando_aplicacion_por_primera_vez
                    ' If the language dialog is cancelled, "First" stays "1", so the next launch
                    ' runs both installers again.
                    If frm.ShowDialog() <> DialogResult.OK Then
                        Application.Exit()
                        Return False
                    End If
                    ' "First" is written as "0" before the restart, so the restarted process skips
                    ' this block and continues to the database steps.
                    SaveSetting(Application.ProductName, "Config", "First", "0")
                    Application.Restart()
                    Return False
                End If
            Else
                MsgBox("Error in Load App.", MsgBoxStyle.Exclamation)
                Application.Exit()
                Return False
            End If

            Dim conexion As SQLiteConnection

            ' Seeds the bundled database only when the default-location file is missing, and an
            ' existing file is never overwritten. This check runs even when the saved path points
            ' somewhere else.
            If Not File.Exists(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\database.sqlite") Then
                Try
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\database.sqlite", My.Resources.databaseSQLite)
                Catch ex As Exception
                    MsgBox("Error created database", MsgBoxStyle.Exclamation)
                    Application.Exit()
                End Try
            End If

            rutaBD = rutaBaseDatos()

            ' An empty or whitespace path and a path to a missing file both end the application
            ' with the same message.
            If Trim(rutaBD) <> "" Then
                If Not File.Exists(rutaBD) Then
                    MsgBox(My.Resources.Recurso.El_sistema_no_pudo_encontrar_la_base_de_datos & " '" & rutaBD & "' ", MsgBoxStyle.Exclamation)
                    Application.Exit()
                    Return False
                End If
            Else
                MsgBox(My.Resources.Recurso.El_sistema_no_pudo_encontrar_la_base_de_datos & " '" & rutaBD & "' ", MsgBoxStyle.Exclamation)
                Application.Exit()
                Return False
            End If

            ' The connection string holds only the file path; the helpers reuse it for every later
            ' connection.
            stringConexionSQL = "data source=" & rutaBD
            conexion = New SQLiteConnection(stringConexionSQL)
            ' Locks every history whose Fecha is more than one day old. Example: a Fecha 30 hours
            ' ago gives 1.25 - 1 = 0.25 > 0, so the row is locked; a Fecha 20 hours ago gives
            ' about 0.83 - 1 < 0, so it stays open. SQLite evaluates 'now' in UTC.
            Dim comando As New SQLiteCommand("UPDATE HISTORIAS_CLINICAS SET Bloqueado = 1 WHERE (JULIANDAY('now') - JULIANDAY(Fecha) - 1) > 0", conexion)
            conexion.Open()
            comando.ExecuteNonQuery()
            conexion.Close()

            Return True
        Catch ex As SQLiteException
            MsgBox("Error SQL: " & ex.Message, MsgBoxStyle.Exclamation)
            Application.Exit()
            Return False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Application.Exit()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns one column of the first matching row as text, or "&lt;&lt;error&gt;&gt;" with
    ''' msgError set. The table and column names go straight into the SQL text, so they must be
    ''' valid identifiers; only the searched value is a bound parameter. Both branches build the
    ''' same query text; esNumerico only decides whether the parameter is bound as an Integer or as
    ''' a String.
    ''' </summary>
    Public Function obtenerDato(ByVal nombreTabla As String, ByVal returnCampo As String, ByVal datoParaBuscar As String, ByVal campoDondeBuscar As String, ByVal esNumerico As Boolean) As String
        Dim conexion As SQLiteConnection = Nothing
        Try
            Dim consulta As String
            Dim valorBuscado As Object
            If esNumerico Then
                consulta = String.Format("SELECT {0} FROM {1} WHERE {2} = @dato", returnCampo, nombreTabla, campoDondeBuscar)
                ' CInt accepts numeric text such as "12"; non-numeric text throws, which the
                ' generic catch turns into "<<error>>".
                valorBuscado = CInt(datoParaBuscar)
            Else
                consulta = String.Format("SELECT {0} FROM {1} WHERE {2} = @dato", returnCampo, nombreTabla, campoDondeBuscar)
                ' Nothing becomes an empty string, so the bound parameter is never null.
                valorBuscado = If(datoParaBuscar, "")
            End If

            Dim resultado As String
            conexion = New SQLiteConnection(stringConexionSQL)
            Dim comando As New SQLiteCommand(consulta, conexion)
            comando.Parameters.AddWithValue("@dato", valorBuscado)
            conexion.Open()
            ' ExecuteScalar gives Nothing when no row matches, and CStr turns that into an empty
            ' string. So a missing record and an empty stored value both come back as "<<error>>".
            ' A NULL column value makes CStr throw and ends in the generic catch. The Finally
            ' closes the connection on every path.
            resultado = CStr(comando.ExecuteScalar())

            If resultado = "" Then
                resultado = "<<error>>"
                msgError = "El registro que intenta obtener ha sido eliminado"
            Else
                ' msgError is cleared on success so that a message left by an earlier call is not
                ' mistaken for this one.
                msgError = ""
            End If

            Return resultado
        Catch ex As SQLiteException
            msgError = "Error SQLite: " & ex.Message
            Return "<<error>>"
        Catch ex As Exception
            msgError = ex.Message
            Return "<<error>>"
        Finally
            If conexion IsNot Nothing Then conexion.Close()
        End Try
    End Function

    ''' <summary>
    ''' MAX(ID) always yields exactly one row, so Rows.Count is not 0 even for an empty table. In
    ''' that case the value is NULL, CInt throws, and the generic catch returns 0 with msgError
    ''' holding the cast message. Fill opens and closes the connection itself when it starts closed.
    ''' </summary>
    Public Function ultimoID(ByVal nombreTabla As String) As Integer
        Try
            Dim consulta As String = String.Format("SELECT MAX(ID) FROM {0}", nombreTabla)
            Dim conexion As New SQLiteConnection(stringConexionSQL)
            Dim adaptador As New SQLiteDataAdapter(consulta, conexion)
            Dim tabla As New DataTable()
            adaptador.Fill(tabla)
            msgError = ""

            If tabla.Rows.Count = 0 Then
                conexion.Close()
                Return 0
            End If

            conexion.Close()
            Return CInt(tabla.Rows(0)(0))
        Catch ex As SQLiteException
            msgError = "Error SQLite: " & ex.Message
            Return 0
        Catch ex As Exception
            msgError = ex.Message
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the first row whose field equals the value, or 0 when nothing matches or
    ''' an error occurs. msgError tells these apart: it is empty when there is simply no match. With
    ''' no ORDER BY, SQLite chooses which of several matching rows comes first. Table and field
    ''' names go into the SQL text the same way as in obtenerDato.
    ''' </summary>
    Public Function obtenerID(ByVal nombreTabla As String, ByVal nombreCampo As String, ByVal datoABuscar As String, ByVal esNumerico As Boolean) As Integer
        Try
            Dim consulta As String
            Dim valorBuscado As Object
            If esNumerico Then
                consulta = String.Format("SELECT ID FROM {0} WHERE {1} = @dato", nombreTabla, nombreCampo)
                ' Convert.ToInt32 returns 0 for a Nothing string and throws on non-numeric text,
                ' which the generic catch turns into a 0 result.
                valorBuscado = Convert.ToInt32(datoABuscar)
            Else
                consulta = String.Format("SELECT ID FROM {0} WHERE {1} = @dato", nombreTabla, nombreCampo)
                valorBuscado = If(datoABuscar, "")
            End If

            Dim conexion As New SQLiteConnection(stringConexionSQL)
            Dim comando As New SQLiteCommand(consulta, conexion)
            comando.Parameters.AddWithValue("@dato", valorBuscado)
            Dim adaptador As New SQLiteDataAdapter(comando)
            Dim tabla As New DataTable()
            adaptador.Fill(tabla)
            msgError = ""

            If tabla.Rows.Count = 0 Then
                conexion.Close()
                Return 0
            End If

            conexion.Close()
            Return CInt(tabla.Rows(0)(0))
        Catch ex As SQLiteException
            msgError = "Error SQLite: " & ex.Message
            Return 0
        Catch ex As Exception
            msgError = ex.Message
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Duplicate-name check that ignores the row with ID idNobuscar, so editing a patient does not
    ''' match its own record. For a new patient, pass an ID no row has, such as 0, since
    ''' AUTOINCREMENT IDs start at 1. The comparison uses SQLite's default case-sensitive text
    ''' equality, so "Ana" and "ana" do not count as duplicates.
    ''' </summary>
    Public Function existePaciente(ByVal nombrePaciente As String, ByVal idNobuscar As Integer) As Boolean
        Try
            Dim conexion As New SQLiteConnection(stringConexionSQL)
            Dim comando As New SQLiteCommand(String.Format("SELECT Count(*) FROM Pacientes WHERE Nombre = @nombre AND ID <> {0}", idNobuscar), conexion)
            comando.Parameters.AddWithValue("@nombre", If(nombrePaciente, ""))
            conexion.Open()
            Dim cantidad As Integer = CInt(comando.ExecuteScalar())
            conexion.Close()

            If cantidad <> 0 Then
                Return True
            End If

            Return False
        Catch ex As Exception
            ' Any error reports True, so a failed check is treated the same as an existing
            ' duplicate.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Reads Estabilizacion from configuraciones; there is no WHERE clause, so the value comes from
    ''' the first row SQLite returns. With no rows, ExecuteScalar gives Nothing, IsDBNull is False
    ''' and CDbl(Nothing) is 0. A NULL column also returns 0 through the IsDBNull check. Errors
    ''' return 0 with msgError set, so 0 alone does not show whether the read succeeded.
    ''' </summary>
    Public Function obtenerDelta() As Double
        Try
            Dim valor As Object
            Dim conexion As New SQLiteConnection(stringConexionSQL)
            Dim comando As New SQLiteCommand("SELECT Estabilizacion FROM CONFIGURACIONES", conexion)
            conexion.Open()
            valor = comando.ExecuteScalar()
            conexion.Close()
            msgError = ""

            If Not IsDBNull(valor) Then
                Return CDbl(valor)
            End If

            Return 0
        Catch ex As SQLiteException
            msgError = ex.Message
        Catch ex As Exception
            msgError = ex.Message
        End Try
        Return 0
    End Function

End Module
