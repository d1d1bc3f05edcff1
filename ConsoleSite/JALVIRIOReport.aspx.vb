' Web page that, on its first load, reads a report name from the query string and binds a local
' RDLC report to the viewer control. LoadReportViewer rejects names with invalid file-name
' characters and points the viewer at the matching .rdlc file under Admin\reports. It then fills
' the viewer's data sources from business-layer queries scoped by the session's CID. Each known
' report name maps to one or two named data sources, and postbacks skip this setup entirely.
Imports System.Web
Imports System.Web.SessionState
Imports System
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web.UI

Public Class Admin_reports_Default
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents rptViewer As Global.Microsoft.Reporting.WebForms.ReportViewer
    Protected WithEvents ScriptManager As Global.System.Web.UI.ScriptManager
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Dim bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon
    Dim boolDebug As Boolean
    Dim strDebugLocation As String
    Dim strErr As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the initial request binds the report, so postbacks raised by the viewer's own
        ' toolbar do not rebuild its data sources.
        If Not IsPostBack Then
            Dim rptToRun As String = Request.QueryString("rptName")
            ' VB string comparison treats Nothing as equal to "", so a missing rptName parameter
            ' also skips loading.
            If rptToRun <> "" Then
                LoadReportViewer(rptToRun)
            End If
        End If
    End Sub
    Sub LoadReportViewer(ByVal rptToRun As String)
        ' GetInvalidFileNameChars includes both slash characters, so a name such as "..\x" is
        ' refused before it is joined into the report path.
        If rptToRun Is Nothing OrElse rptToRun.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
            Return
        End If

        Dim dlt As New BL.DataAccess
        ' Every query below is filtered by this value; a missing session entry converts to 0, and
        ' a non-numeric one throws.
        Dim intCID As Integer = CInt(Session("CID"))

        Dim intParentID As Integer
        intParentID = 0

        rptViewer.Visible = True
        rptViewer.ProcessingMode = Microsoft.Reporting.WebForms.ProcessingMode.Local
        ' For example, rptName=GSJob resolves to Admin\reports\GSJob.rdlc, relative to the
        ' application.
        rptViewer.LocalReport.ReportPath = "Admin\reports\" + rptToRun + ".rdlc"
        ' Clearing first means only the sources added for this report reach the viewer.
        rptViewer.LocalReport.DataSources.Clear()

        ' Matching is case-sensitive; an unlisted name keeps the path set above but gets no data
        ' sources.
        Select Case rptToRun
            Case "GSJob"
                ' Each ReportDataSource name must equal a dataset name inside the .rdlc, and only
                ' the first table of each returned DataSet is bound.
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("GSJob", bl.selGSJob(0, intCID, "").Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("GSJob_Archived", bl.selGSJob_Archived(0, intCID, "").Tables(0)))
            ' Both user reports bind identical data; they differ only in which .rdlc layout
            ' renders it.
            Case "JALVIRIOUser_GS"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOUser_Archived", bl.selJALVIRIOUser_Archived(0, intCID).Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOUser", bl.selJALVIRIOUser_Report(0, intCID).Tables(0)))
            Case "JALVIRIOUser_RF"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOUser_Archived", bl.selJALVIRIOUser_Archived(0, intCID).Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOUser", bl.selJALVIRIOUser_Report(0, intCID).Tables(0)))
            Case "RFFile"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("RFFile", bl.selRFFile(0, intCID, "").Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("RFFile_Archived", bl.selRFFile_Archived(0, intCID, "").Tables(0)))
            Case "JALVIRIOGroup_GS"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOGroup", bl.selJALVIRIOGroup(0, intCID, "").Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOGroupArchived", bl.selJALVIRIOGroup_Archived(0, intCID, "").Tables(0)))
            ' The archived source is named "JALVIRIOGroup_Archived" here but
            ' "JALVIRIOGroupArchived" for the GS variant, each matching its own report's dataset.
            Case "JALVIRIOGroup_RF"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOGroup", bl.selJALVIRIOGroup(0, intCID, "").Tables(0)))
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("JALVIRIOGroup_Archived", bl.selJALVIRIOGroup_Archived(0, intCID, "").Tables(0)))
            Case "UserHistory"
                ' A missing UID converts to 0; a non-numeric UID throws.
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("UserHistory", bl.selJALVIRIOUser_History(CInt(Request.QueryString("UID")), intCID).Tables(0)))
            Case "FileHistory"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("FileHistory", bl.selRFFile_History(CInt(Request.QueryString("FID")), intCID, "").Tables(0)))
            Case "PCList"
                ' The fourth argument selects which report query selJALVIRIOReport runs, and the
                ' other arguments stay at their empty or zero defaults.
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("PCList", bl.selJALVIRIOReport(intCID, 0, "", "JALVIRIOUser_PCList", "", "", 0).Tables(0)))
            Case "GSFreeSpace"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("FreeSpace", bl.selJALVIRIOReport(intCID, 0, "", "GSServer_FreeSpace", "", "", 0).Tables(0)))
            Case "RecentlyRun"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("RecentRun", bl.selJALVIRIOReport(intCID, 0, "", "GSJobRecentlyRun", "", "", 0).Tables(0)))
            Case "CurrentlyRunning"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("CurrentlyRunning", bl.selJALVIRIOReport(intCID, 0, "", "GSJobCurrentlyRun", "", "", 0).Tables(0)))
            Case "MissedRun"
                ' startDate and endDate are passed through as raw query-string text, or Nothing
                ' when absent.
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("MissedRun", bl.selJALVIRIOReport(intCID, 0, "", "GSJobMissedRun", Request.QueryString("startDate"), Request.QueryString("endDate"), 0).Tables(0)))
            Case "GSJobDetails"
                rptViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WebForms.ReportDataSource("GSJobDetails", bl.GSJob_Details(intCID).Tables(0)))
        End Select

        ' Refresh runs only once every data source the report needs is present; otherwise the
        ' viewer is left as configured.
        If rptViewer.LocalReport.IsReadyForRendering Then
            rptViewer.LocalReport.Refresh()
        End If


    End Sub
End Class
