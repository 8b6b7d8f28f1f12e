' Stand-in for WMI (System.Management), Windows' host service that Mono does not implement: only the
' types and members that M_Registro uses. Win32_Processor has one instance, whose ProcessorId is made
' from this machine's processor as /proc/cpuinfo describes it, in the 16 hex digits Windows gives.
Imports System.IO

Namespace System.Management
    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class ManagementObject
        Public ReadOnly Property Properties As New Dictionary(Of String, PropertyData)
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Public Sub New(ByVal consulta As String)
        End Sub
    End Class

    Public Class ManagementClass
        Private ReadOnly clase As String

        Public Sub New(ByVal path As String)
            clase = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim instancias As New ManagementObjectCollection
            If clase = "Win32_Processor" Then
                Dim procesador As New ManagementObject
                procesador.Properties("ProcessorId") = New PropertyData With {.Value = IdProcesador()}
                instancias.Add(procesador)
            End If
            Return instancias
        End Function

        ''' <summary>
        ''' x86: the vendor's first four letters as CPUID leaf 0 gives them in EBX, then the signature of
        ''' leaf 1 (EAX) from family, model and stepping. Arm: the main ID register from implementer,
        ''' variant, part and revision.
        ''' </summary>
        Private Shared Function IdProcesador() As String
            Dim campos As New Dictionary(Of String, String)
            For Each linea In File.ReadLines("/proc/cpuinfo")
                Dim partes = linea.Split(New Char() {":"c}, 2)
                If partes.Length = 2 AndAlso Not campos.ContainsKey(partes(0).Trim()) Then campos(partes(0).Trim()) = partes(1).Trim()
            Next
            If campos.ContainsKey("vendor_id") Then
                Dim proveedor = Text.Encoding.ASCII.GetBytes(campos("vendor_id").PadRight(4))
                Dim familia = CInt(campos("cpu family")), modelo = CInt(campos("model"))
                Dim firma = CInt(campos("stepping")) Or (modelo And &HF) << 4 Or Math.Min(familia, 15) << 8 Or (modelo >> 4) << 16 Or Math.Max(familia - 15, 0) << 20
                Return BitConverter.ToUInt32(proveedor, 0).ToString("X8") & firma.ToString("X8")
            End If
            Dim midr = Convert.ToInt64(campos("CPU implementer"), 16) << 24 Or Convert.ToInt64(campos("CPU variant"), 16) << 20 Or
                       &HF0000L Or Convert.ToInt64(campos("CPU part"), 16) << 4 Or CLng(campos("CPU revision"))
            Return midr.ToString("X16")
        End Function
    End Class
End Namespace
