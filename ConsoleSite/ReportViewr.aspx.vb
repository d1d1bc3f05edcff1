Imports System.Data, BL.JALVIRIOConsoleBL

Partial Public Class ReportViewer
    Inherits System.Web.UI.Page

    Private bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon
    Dim boolDebug As Boolean
    Dim strDebugLocation As String
    Dim strErr As String = ""

    ''' <summary>
    ''' rptName is read only on the first request. Postbacks skip loading entirely.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim reportLink = Request.QueryString("rptName")

            ' In a Visual Basic string comparison a missing value (Nothing) equals "", so an
            ' absent or empty rptName leads to the redirect. Passing True ends the response there.
            If reportLink <> "" Then
                LoadReportViewer(reportLink)
            Else
                Response.Redirect("~/Admin/Report.aspx", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The title is written as given, while the sub-title is HTML-encoded because some callers pass
    ''' query-string text.
    ''' </summary>
    Private Sub BuildReportView(data As DataSet, title As String, Optional ByVal subTitle As String = Nothing)
        lblReportTitle.Text = title
        lblReportSubTitle.Text = Server.HtmlEncode(subTitle)

        gwTable.DataSource = data
        gwTable.AutoGenerateColumns = True
        ' The grid binds to the DataSet table named "Table", and AutoGenerateColumns makes one
        ' grid column per data column.
        gwTable.DataMember = "Table"
        gwTable.DataBind()
    End Sub

    Public Sub LoadReportViewer(rptToRun As String)
        Dim da As New BL.DataAccess
        ' A missing session value converts to 0, which is then passed to every report query.
        Dim CID As Integer = Session("CID")
        Select Case rptToRun
            'RoboFORM
            Case "JALVIRIOUser_RF"
                BuildReportView(da.Reports.GetRfUsersReport(CID), "Roboform users", "Active")

            Case "RfUserStatus"
                BuildReportView(da.Reports.GetRfUsersStatusReport(CID), "Roboform Users Statuses", "")

            Case "UserHistory"
                ' UID must be a numeric query value for CInt. The Username query value only labels
                ' the report, through the encoded sub-title.
                BuildReportView(da.Reports.GetRfUserHistoryReport(CInt(Request.QueryString("UID")), CID), "Roboform User History", Request.QueryString("Username"))

            Case "JALVIRIOGroup_RF"
                BuildReportView(da.Reports.GetRfGroupsReport(CID), "RoboForm Groups", "Active")

            Case "RFFile"
                BuildReportView(da.Reports.GetRfFilesReport(CID), "RoboForm Files", "Active")

            Case "FileHistory"
                BuildReportView(da.Reports.GetRfFileHistoryReport(CInt(Request.QueryString("FID")), CID), "Roboform File History", Request.QueryString("FileName"))

            Case "GsUser"
                BuildReportView(da.Reports.GetGsUsersReport(CID), "GalraTro Users", "Active Users")

            Case "GsUserStatus"
                BuildReportView(da.Reports.GetGsUsersStatusReport(CID), "GalraTro Users Statuses", "")

            Case "GsGroup"
                BuildReportView(da.Reports.GetGsGroupsReport(CID), "Galratro Groups", "Active")

            Case "GsJob"
                BuildReportView(da.Reports.GetGsJobsReport(CID), "GalraTro Jobs", "Active")

            Case "RecentlyRun"
                BuildReportView(da.Reports.GetGsRecentJobsReport(CID), "GalraTro Jobs", "Recently Run")

            Case "CurrentlyRunning"
                BuildReportView(da.Reports.GetGsCurrentJobsReport(CID), "GalraTro Jobs", "Currently Running")

            Case "UsersLastRunResults"
                ' No sub-title is passed here, so the optional parameter stays Nothing.
                BuildReportView(da.Reports.GetGsUsersLastJobRunReport(CID), "User's Jobs Run results")

            Case Else
                ' For an unrecognised name, the encoded name and a notice go into the sub-title
                ' label. The grid and title are not bound.
                lblReportSubTitle.Text = String.Format("'{0}' This report is not yet configured, please check for a new release on the documentation page", Server.HtmlEncode(rptToRun))
        End Select
    End Sub
End Class
