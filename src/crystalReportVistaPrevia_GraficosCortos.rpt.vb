' Defines a Crystal Reports document class tied to an embedded .rpt resource, plus a component
' that creates instances of it for report caching. The report class exposes the report's five
' sections and its two parameters by position in the report definition. The cached component
' builds a new report on each CreateReport call and gives it this component's Site. It reports
' fixed cache settings: cacheable, no shared logon info, and the library's default timeout.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.[Shared]
Imports System.ComponentModel

Public Class crystalReportVistaPrevia_GraficosCortos
    Inherits ReportClass
    
    ''' <summary>
    ''' The setter discards any value, so the resource name cannot be changed at run time; the other
    ''' overridden properties here behave the same way.
    ''' </summary>
    Public Overloads Overrides Property ResourceName() As String
        Get
            Return "crystalReportVistaPrevia_GraficosCortos.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overloads Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overloads Overrides Property FullResourceName() As String
        Get
            ' This is ResourceName with a namespace prefix, so renaming the .rpt file means
            ' updating both properties together.
            Return "TD500v3.crystalReportVistaPrevia_GraficosCortos.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each section is read by position: Section1 is index 0 and Section5 is index 4. If
            ' sections are added or reordered in the .rpt, these properties return different
            ' sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_paramFechaNacimiento() As CrystalDecisions.[Shared].IParameterField
        Get
            ' Parameters are also read by position. paramFechaNacimiento must stay first and
            ' paramEdad second in the report's parameter list, or each property returns the
            ' other's field.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_paramEdad() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class


<ToolboxBitmap(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")>  _
Public Class CachedcrystalReportVistaPrevia_GraficosCortos
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        
        Dim rpt As crystalReportVistaPrevia_GraficosCortos = New crystalReportVistaPrevia_GraficosCortos()
        ' The new report gets this component's Site, so a report created from a sited component
        ' joins the same container.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing, so no customised cache key is supplied for any request.
        Return Nothing
    End Function
    
    <Browsable(false)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always true, and the empty setter ignores assignments, so caching cannot be turned
            ' off through this property.
            Return true
        End Get
        Set
        End Set
    End Property
    
    <Browsable(false)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon info is not shared between cached reports.
            Return false
        End Get
        Set
        End Set
    End Property
    
    <Browsable(false)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The library's default constant is used, and the empty setter ignores any other
            ' value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
End Class
