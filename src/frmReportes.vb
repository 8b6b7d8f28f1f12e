' Builds one of three report documents from a caller's DataTable and shows it in the form's
' viewer. Each call replaces the viewer's current report. Both preview variants also fill two
' report parameters with localized label text.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmReportes
    Public Sub reportePacientes(ByVal Grilla As DataTable)
        Dim myReportDocument As New crystalReportPacientes()
        myReportDocument.SetDataSource(Grilla)
        Me.CrystalReportViewer1.ReportSource = myReportDocument
    End Sub
    Public Sub reporteVistaPrevia(ByVal Datos As DataTable)
        Dim myReportDocument As New crystalReportVistaPrevia()
        myReportDocument.SetDataSource(Datos)
        ' These names must match parameters defined in the report. They carry label text from
        ' resources, not data.
        myReportDocument.SetParameterValue("paramEdad", My.Resources.Recurso.Anos)
        myReportDocument.SetParameterValue("paramFechaNacimiento", My.Resources.Recurso.Fecha_Nacimiento)
        Me.CrystalReportViewer1.ReportSource = myReportDocument
    End Sub
    Public Sub reporteVistaPreviaGraficosCortos(ByVal Datos As DataTable)
        ' Same data and parameters as reporteVistaPrevia, bound to a different report layout.
        Dim myReportDocument As New crystalReportVistaPrevia_GraficosCortos()
        myReportDocument.SetDataSource(Datos)
        myReportDocument.SetParameterValue("paramEdad", My.Resources.Recurso.Anos)
        myReportDocument.SetParameterValue("paramFechaNacimiento", My.Resources.Recurso.Fecha_Nacimiento)
        Me.CrystalReportViewer1.ReportSource = myReportDocument
    End Sub
End Class
