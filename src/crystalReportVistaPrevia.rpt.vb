Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The printed reading of a total scan, the same kind of report as crystalReportVistaPrevia_GraficosCortos.
''' </summary>
Public Class crystalReportVistaPrevia
    Inherits ReportClass

    Public Overrides Property FullResourceName() As String
        Get
            Return "TD500v3.crystalReportVistaPrevia.rpt"
        End Get
        Set
        End Set
    End Property
End Class

Public Class CachedcrystalReportVistaPrevia
    Inherits CachedcrystalReportVistaPrevia_GraficosCortos

    Public Overrides Function CreateReport() As ReportDocument
        Dim rpt As New crystalReportVistaPrevia()
        rpt.Site = Me.Site
        Return rpt
    End Function
End Class
