Imports CrystalDecisions.CrystalReports.Engine

Public Class CachedcrystalReportPacientes
    Inherits CachedcrystalReportVistaPrevia_GraficosCortos

    Public Overrides Function CreateReport() As ReportDocument
        Dim rpt As New crystalReportPacientes()
        rpt.Site = Me.Site
        Return rpt
    End Function
End Class
