' Stand-in for Crystal Reports (no registry serves it): only the types and members that the
' report classes, frmReportes and its designer use. A report keeps its data and parameter values,
' and the viewer plainly shows the report's rows and its parameters.
Imports System.ComponentModel
Imports System.Data

Namespace CrystalDecisions.Shared
    Public Interface IParameterField
        ReadOnly Property Name As String
        Property CurrentValue As Object
    End Interface

    Public Class ParameterField
        Implements IParameterField
        Private ReadOnly nombre As String
        Public Sub New(ByVal name As String)
            nombre = name
        End Sub
        Public ReadOnly Property Name As String Implements IParameterField.Name
            Get
                Return nombre
            End Get
        End Property
        Public Property CurrentValue As Object Implements IParameterField.CurrentValue
    End Class

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class Section
    End Class

    Public Class ReportDefinition
        ''' <summary>
        ''' Sections stays empty in this stub, unlike Crystal Reports, which fills it from the
        ''' loaded report.
        ''' </summary>
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New List(Of CrystalDecisions.Shared.IParameterField)
    End Class

    Public Class ReportDocument
        Inherits Component
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Friend Property DataSource As DataTable

        Public Sub SetDataSource(ByVal table As DataTable)
            DataSource = table
        End Sub

        ''' <summary>
        ''' A name not yet among the parameter fields is added as a new field in this stub, unlike
        ''' Crystal Reports, which throws when the report defines no such parameter.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            Dim campo = DataDefinition.ParameterFields.Find(Function(p) p.Name = name)
            If campo Is Nothing Then
                campo = New CrystalDecisions.Shared.ParameterField(name)
                DataDefinition.ParameterFields.Add(campo)
            End If
            campo.CurrentValue = value
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        ''' <summary>
        ''' Setting ResourceName loads nothing in this stub, unlike Crystal Reports, whose report
        ''' class loads its embedded report from that resource.
        ''' </summary>
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the report's parameters above a grid of its rows.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly lblParametros As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly grilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private fuente As Object
        ''' <summary>What an empty picture cell shows: a blank picture, where Mono would draw its missing-picture mark.</summary>
        Private Shared ReadOnly sinImagen As New Bitmap(1, 1)

        Public Sub New()
            Controls.Add(grilla)
            Controls.Add(lblParametros)
            ' An empty picture cell shows no picture.
            AddHandler grilla.CellFormatting, Sub(s, e)
                                                  If e.DesiredType Is GetType(Image) AndAlso IsDBNull(e.Value) Then
                                                      e.Value = sinImagen
                                                      e.FormattingApplied = True
                                                  End If
                                              End Sub
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        ''' <summary>
        ''' These two formulas filter no rows in this stub, unlike the real viewer, which applies
        ''' them to the report's records.
        ''' </summary>
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return fuente
            End Get
            Set(ByVal value As Object)
                fuente = value
                Dim reporte = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If reporte Is Nothing Then Return
                grilla.DataSource = reporte.DataSource
                ' A byte-array column holds a picture, shown in a picture column where none was made.
                For Each columna As DataColumn In CType(grilla.DataSource, DataTable).Columns
                    Dim nombre = columna.ColumnName
                    If columna.DataType Is GetType(Byte()) AndAlso Not grilla.Columns.Contains(nombre) Then
                        grilla.Columns.Add(New DataGridViewImageColumn With {.Name = nombre, .HeaderText = nombre, .DataPropertyName = nombre, .Width = 300, .ImageLayout = DataGridViewImageCellLayout.Zoom})
                        grilla.RowTemplate.Height = 300
                    End If
                Next
                lblParametros.Text = String.Join(Environment.NewLine,
                    reporte.DataDefinition.ParameterFields.ConvertAll(Function(p) p.Name & ": " & Convert.ToString(p.CurrentValue)))
            End Set
        End Property
    End Class
End Namespace
