Imports System.Runtime.InteropServices

Partial Public Class frmDriverScanner64
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#Region "Public Enumerations for DIFxAPI"

#Region "DRIVER_PACKAGE Flag Definitions"
    ''' <summary>
    ''' frmDriverScanner32 holds its own copy of these constants, which must be kept in step.
    ''' </summary>
    Friend Const DRIVER_PACKAGE_FORCE As UInteger = 4
    Friend Const DRIVER_PACKAGE_REPAIR As UInteger = 1
    Friend Const DRIVER_PACKAGE_SILENT As UInteger = 2
    Friend Const DRIVER_PACKAGE_ONLY_IF_DEVICE_PRESENT As UInteger = 8
    Friend Const DRIVER_PACKAGE_LEGACY_MODE As UInteger = 16
    Friend Const DRIVER_PACKAGE_DELETE_FILES As UInteger = 32
#End Region

#Region "DIFxAPI Error code definitions"
    Friend Const ERROR_SUCCESS As UInteger = 0
    Friend Const ERROR_FILE_NOT_FOUND As UInteger = 2
    Friend Const APPLICATION_ERROR_MASK As UInteger = 536870912
    Friend Const ERROR_SEVERITY_ERROR As UInteger = 3221225472UI
    Friend Const ERROR_ACCESS_DENIED As UInteger = 5
    Friend Const ERROR_DEPENDENT_APPLICATIONS_EXIST As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H300)
    Friend Const ERROR_NO_DEVICE_ID As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H301)
    Friend Const ERROR_DRIVER_PACKAGE_NOT_IN_STORE As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H302)
    Friend Const ERROR_MISSING_FILE As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H303)
    Friend Const ERROR_INVALID_CATALOG_DATA As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H304)
    Friend Const ERROR_NO_SUCH_DEVINST As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H20B)
    Friend Const ERROR_SIGNATURE_OSATTRIBUTE_MISMATCH As UInteger = (ERROR_SEVERITY_ERROR Or APPLICATION_ERROR_MASK Or &H244)
    Friend Const ERROR_DIALOG_NOT_ACCEPTED As UInteger = &H800B0110UI
    Friend Const ERROR_DIALOG_NOT_ACCEPTED2 As UInteger = &HE0000243UI

#End Region

#Region "DriverPackageInstall Enumerations"
    Friend Const INSTALL_DRIVERS As UInteger = &H1
    Friend Const REMOVE_DRIVERS As UInteger = &H2

#End Region


#Region "DIFxAPI APIs"
    'DriverPackageInstall is generally not used by applications to install
    'their drivers. Typically, this is done by MSI or the INF.  
    ' See DIFxAPI documentation for additional details and examples.
    '
    ' Flags may be any combination of the Driver Package Install Flags.

    Friend Declare Unicode Function DriverPackageInstallW Lib "difxapi_x64.dll" _
                                ( _
                 <MarshalAs(UnmanagedType.LPWStr)> ByVal DriverPackageInfPath _
                 As String, ByVal _
                Flags As UInteger, _
                ByVal pInstallerInfo As IntPtr, _
                ByRef pNeedReboot As Boolean _
                ) As UInteger
    ' ------------------------------------------------------------------------
    Friend Declare Unicode Function DriverPackagePreinstallW Lib "difxapi_x64.dll" _
                                (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal DriverPackageInfPath As String, _
                            ByVal Flags As UInteger) _
                            As UInteger

    ''' <summary>
    ''' This binds to difxapi_x64.dll, which can only be loaded into a 64-bit process.
    ''' </summary>
    Friend Declare Unicode Function DriverPackageGetPathW Lib "difxapi_x64.dll" _
                                (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal DriverPackageInfPath As String, _
                                ByVal DestInfPath As System.Text.StringBuilder, _
                                ByRef pNumOfChars As UInteger) _
                                As UInteger

    Friend Declare Unicode Function DriverPackageUninstallW Lib "difxapi_x64.dll" _
                                (<MarshalAs(UnmanagedType.LPWStr)> ByVal DriverPackageInfPath As String, _
                                ByVal Flags As UInteger, _
                                ByVal pInstallerInfo As IntPtr, _
                                ByRef pNeedReboot As Boolean) _
                                As UInteger

#End Region

#End Region

#End Region

#Region "Class for API"

    Friend Const AUTO_INSTALL As UInteger = 1
    Friend Const MANUAL_INSTALL As UInteger = 2

#End Region

#Region "Common code"

    Private Class backgroundWorkerArgs
        Public mode As UInteger = AUTO_INSTALL
        Public operation As UInteger = INSTALL_DRIVERS
        Public resultStrings As IList(Of String) = New List(Of String)()
    End Class
#End Region

#Region "Methods"

#Region "Additional API for DIFxAPI library"

#End Region

#End Region

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub frmDriverScanner64_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim args As New backgroundWorkerArgs()

        If BackgroundWorker1.IsBusy Then
            Me.DialogResult = DialogResult.No
            Exit Sub
        End If
        args.mode = MANUAL_INSTALL
        args.operation = INSTALL_DRIVERS
        BackgroundWorker1.RunWorkerAsync(args)


    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim args As New backgroundWorkerArgs()
        args = DirectCast(e.Result, backgroundWorkerArgs)
        ' Every message reaches msgError, one a line, so later files and note lines are shown too.
        msgError = String.Join(vbCrLf, args.resultStrings)
        ' Both modes set OK, so the caller has to read msgError to learn the outcome.
        If args.mode = AUTO_INSTALL Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim rebootFlag As Boolean = False
        Dim result As UInteger
        Dim errorString As String
        Dim args As New backgroundWorkerArgs()

        args = DirectCast(e.Argument, backgroundWorkerArgs)

        If args.operation = INSTALL_DRIVERS Then

            Try
                Dim dirInfo As New System.IO.DirectoryInfo(My.Application.Info.DirectoryPath)
                Dim infFiles As System.IO.FileInfo() = dirInfo.GetFiles("*.inf", _
                                                              System.IO.SearchOption.TopDirectoryOnly)
                If infFiles.Length = 0 Then
                    args.resultStrings.Add("Driver installation failed. No .inf files provided.")
                Else

                    ' The empty case must stay ahead of this loop: with no files the bound Length
                    ' - 1 is -1, which cannot convert to the UInteger counter.
                    For I As UInteger = 0 To infFiles.Length - 1
                        ' Flags are 4 Or 16 = 20, the same as in the 32-bit form.
                        result = DriverPackageInstallW(infFiles(I).FullName,
                                                       DRIVER_PACKAGE_FORCE Or DRIVER_PACKAGE_LEGACY_MODE,
                                                       IntPtr.Zero, rebootFlag)
                        If result = ERROR_SUCCESS Then
                            args.resultStrings.Add("Complete: Driver installation successful.")
                        ElseIf result = ERROR_ACCESS_DENIED Then
                            args.resultStrings.Add("Driver install failed. Please restart this application with admin privileges.")
                        ElseIf result = ERROR_NO_SUCH_DEVINST Then
                            args.resultStrings.Add("Complete: Driver was pre-installed to the driver store successfully.")
                            args.resultStrings.Add("Note: If the Found New Hardware Wizard appears upon plugging in")
                            args.resultStrings.Add("the device, allow Windows to search automatically for the driver.")
                        ElseIf (result = ERROR_DIALOG_NOT_ACCEPTED Or result = ERROR_DIALOG_NOT_ACCEPTED2) Then
                            args.resultStrings.Add("The driver was not installed. Please try again.")
                        Else
                            ' The "X" format gives hex without leading zeros, for example "0x2"
                            ' for a result of 2.
                            errorString = String.Format("{0:X}", result)
                            args.resultStrings.Add("Driver installation failed. Error code = 0x" & errorString & ".")
                        End If
                    Next I
                End If
            Catch ex As Exception
                ' An exception thrown partway through the loop is appended after the messages
                ' already added, and msgError shows it below them.
                args.resultStrings.Add("Driver installation failed. Exception: " & ex.ToString() & ".")
            End Try
        Else
            args.resultStrings.Add("Operation Error...")
        End If
        e.Result = args

    End Sub

End Class
