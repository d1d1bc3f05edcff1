Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data


Partial Public Class Admin_ReportSimple
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState


    Dim bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon
    Dim boolDebug As Boolean
    Dim strDebugLocation As String
    Dim strErr As String = ""

 
#Region "Page Events"
    ''' <summary>
    ''' Runs only on the first request, not on postbacks. In VB a missing rptName yields Nothing,
    ''' and Nothing &lt;&gt; "" is False, so both absent and empty names redirect; passing True ends
    ''' the response right after the redirect.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim rptToRun As String = Request.QueryString("rptName")


            If rptToRun <> "" Then LoadReportViewer(rptToRun) Else Response.Redirect("../Report.aspx", True)

        End If
    End Sub

    ''' <summary>
    ''' Builds the reports view
    ''' </summary>
    Private Sub BuildReportView(data As DataSet, title As String, Optional subTitle As String = Nothing)
        ' Literal text is written without encoding, so callers must encode anything taken from the
        ' query string, as the FileName and Username cases do; a Nothing subtitle leaves the h2
        ' empty.
        lblReportTitle.Text = title
        lblReportSubTitle.Text = subTitle
        ' Columns are generated from the data, and DataMember requires the DataSet to hold a table
        ' named "Table".
        gwTable.DataSource = data
        gwTable.AutoGenerateColumns = True
        gwTable.DataMember = "Table"
        gwTable.DataBind()
    End Sub

    ''' <summary>
    ''' Load the correct report into the reportview control
    ''' </summary>
    Public Sub LoadReportViewer(ByVal rptToRun As String)
        Dim dataAccess As New BL.DataAccess
        ' CType of a missing session value gives 0, so a session without CID runs every report
        ' with customer id 0.
        Dim cid As Integer = CType(Session("CID"), Integer)

        Select Case rptToRun
            Case "FileHistory"
                ' FID is passed to the report query unconverted, while the file name shown as
                ' subtitle is HTML-encoded because it goes straight into the page.
                Dim data = dataAccess.Reports.GetRfFileHistoryReport(Request.QueryString("FID"), cid)
                BuildReportView(data, "Roboform file history", Server.HtmlEncode(Request.QueryString("FileName")))

            Case "UserHistory"
                Dim data = dataAccess.Reports.GetRfUserHistoryReport(Request.QueryString("UID"), cid)
                BuildReportView(data, "Roboform user history", Server.HtmlEncode(Request.QueryString("Username")))

            Case "JALVIRIOUser_RF"
                Dim data = dataAccess.Reports.GetRfUsersReport(cid)
                BuildReportView(data, "Roboform users", "Active")

            Case "RFFile"
                Dim data = dataAccess.Reports.GetRfFilesReport(cid)
                BuildReportView(data, "RoboForm files", "Active")


            Case "JALVIRIOGroup_RF"
                Dim data = dataAccess.Reports.GetRfGroupsReport(cid)
                BuildReportView(data, "RoboForm Groups", "Active")

            Case "RfUserStatus"
                Dim data = dataAccess.Reports.GetRfUsersStatusReport(cid)
                ' An empty subtitle renders an empty h2, the same as the cases below that omit it
                ' and take the Nothing default.
                BuildReportView(data, "Roboform Users statuses", "")

            Case "GsUserStatus"
                Dim data = dataAccess.Reports.GetGsUsersStatusReport(cid)
                BuildReportView(data, "GalraTro Users statuses", "")

            Case "GsJob"
                Dim data = dataAccess.Reports.GetGsJobsReport(cid)
                BuildReportView(data, "GalraTro Jobs", "Active")

            Case "GsUser"
                Dim data = dataAccess.Reports.GetGsUsersReport(cid)
                BuildReportView(data, "GalraTro Users", "Active Users")

            Case "GsGroup"
                Dim data = dataAccess.Reports.GetGsGroupsReport(cid)
                BuildReportView(data, "Galratro Groups", "Active")

            Case "RecentlyRun"
                Dim data = dataAccess.Reports.GetGsRecentJobsReport(cid)
                BuildReportView(data, "GalraTro Jobs", "Recently Run")

            Case "CurrentlyRunning"
                Dim data = dataAccess.Reports.GetGsCurrentJobsReport(cid)
                BuildReportView(data, "GalraTro Jobs", "Currently Running")

            Case "JobsLastRunResults"
                Dim data = dataAccess.Reports.GetGsJobsLastRunReport(cid)
                BuildReportView(data, "Jobs last run results")

            Case "UsersLastRunResults"
                Dim data = dataAccess.Reports.GetGsUsersLastJobRunReport(cid)
                BuildReportView(data, "Users jobs last run results")

            Case Else
                ' Unknown names only set the subtitle, leaving the title empty and the grid
                ' unbound; the name is encoded because it echoes the query string into the page.
                lblReportSubTitle.Text = String.Format("'{0}' this report is not yet ready, please check for a new release on the documentation page", Server.HtmlEncode(rptToRun))
        End Select
    End Sub


#End Region


End Class
