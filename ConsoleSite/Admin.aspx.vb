' Admin dashboard page. On first load it shows license alerts built from session values and the
' company row. Unless the company id is "0", it then builds dashboard counts and warnings from a
' summary DataSet with several tables. Alerts are appended as <li> HTML into labels, many with a
' Go button from buildLink, and each panel is made visible only when it has something to show.
' loadDashboard reads the CAL count that loadLicenseInfo writes into lblActiveCAL, so
' loadLicenseInfo runs first. Shared WebMethods serve chart and drive data to client script,
' reading the company id from the current session.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO
Imports System.Configuration
Imports System.Collections.ObjectModel
Imports System.Web.Services

Partial Class Admin_Admin
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    ''' <summary>
    ''' Business-layer objects created once per page instance; every handler and helper in this
    ''' request uses these same instances.
    ''' </summary>
    Dim bl As New BL.JALVIRIOConsoleBL()
    Dim blC As New BL.JALVIRIOCommon()

    ''' <summary>
    ''' True only when the DebugMode setting is exactly "1"; a missing key compares as not equal, so
    ''' tracing stays off.
    ''' </summary>
    Dim boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' Error text shared by the handlers of one request: buildLink and ProcessUnhandledException
    ''' add to it, and each Finally block publishes it through valAdmin.
    ''' </summary>
    Dim strErr As String = ""


    ''' <summary>
    ''' Send Data to Valrabex for License File Creation
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub btnSendLicData_Click(ByVal sender As Object,
    ByVal e As System.EventArgs) Handles btnSendLicData.Click

        Dim strSendMailError As String = ""
        lblInfo.Text = ""

        ' The mail body puts the license string from session between pipe separators, followed by
        ' the version on its own line.
        Dim strMsg As String = "License File String: | " & Session("LicData") & " | " & vbNewLine & vbNewLine & "Version: " & Session("Version") & vbNewLine

        ' Send Info message to Valrabex
        blC.SendMailMessage("console@vendor.example", "", "", "Valrabex Management Console - License File", strMsg, strSendMailError, "String", boolDebug, strDebugLocation)

        ' Give User feedback
        lblInfo.Text = blC.nz(strSendMailError, "Data has been sent to Valrabex for License File Creation")
        pnlInfo.Visible = True
    End Sub

    Protected Sub Page_Load(ByVal sender As Object,
        ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception from either loader ends up in the Catch, so a failure in loadLicenseInfo
        ' also skips the dashboard.
        Try
            ' Alerts are built only on the first request; later postbacks change the dashboard
            ' only through btnShowDashboard_click.
            If Not IsPostBack Then
                blC.trace(" ", boolDebug, strDebugLocation)
                blC.trace("Admin - Page_Load", boolDebug, strDebugLocation)

                ' Load Company Info
                blC.trace(" loadLicenseInfo", boolDebug, strDebugLocation)
                loadLicenseInfo()

                ' Do not Load Dashboard for Company 0
                If Session("CID") = "0" Then
                    btnShowDashboard.Enabled = False
                Else
                    btnShowDashboard.Enabled = True

                    blC.trace(" loadDashboard", boolDebug, strDebugLocation)
                    ' The panel is opened and filled right away on first load, without waiting for
                    ' the toggle.
                    pnlDashboard.Visible = True

                    ' Load Dashboard
                    loadDashboard()
                End If
            End If

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            ' Publishing through the validator makes the page report invalid, so errors show in
            ' the validation summary instead of raising an error page.
            If strErr <> "" Then
                valAdmin.ErrorMessage = strErr
                valAdmin.IsValid = False
            End If
        End Try
    End Sub

#Region "Admin Dashboard Functions"
    ''' <summary>
    ''' Build the HTML of a Go button that opens a page or report
    ''' </summary>
    ''' <param name="strLinkType">"Report" for Report Page, "AdminPage" for existing pages</param>
    ''' <param name="strLinkDetail">page url or report name</param>
    ''' <remarks></remarks>
    Public Function buildLink(ByVal strLinkType As String, ByVal strLinkDetail As String) As String

        buildLink = ""
        Dim strTmp As String = ""
        ' &#39; supplies the inner quotes inside the single-quoted onclick attribute. For example,
        ' ("AdminPage", "User") gives location.href='User.aspx'. Any other link type returns an
        ' empty string and appends a note to strErr.
        Select Case strLinkType
            Case "Report"
                strTmp = "<input type=button value='Go' class='details_button' onclick='location.href=&#39;ReportViewer.aspx?rptName=" + strLinkDetail + "&#39;'>"
            Case "AdminPage"
                strTmp = "<input type=button value='Go' class='details_button' onclick='location.href=&#39;" + strLinkDetail + ".aspx&#39;'>"
            Case Else
                strTmp = ""
                ' The note is appended, not assigned, so several unknown link types in one request
                ' add up in strErr.
                strErr += " (This Link Type is not yet configured)"
        End Select
        Return strTmp
    End Function


    ''' <summary>
    ''' Get License Info from DB
    ''' </summary>
    ''' <remarks></remarks>
    Sub loadLicenseInfo()

        lblInfo.Text = ""
        lblCompany.Text = Session("CompanyName")

        ' Takes the first row of the first table; if the company has no row this throws, and
        ' Page_Load's Catch reports it.
        Dim drC As DataRow = bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)

        ' Applies only when the RF console flag is set. VB's Or is not short-circuit, so all five
        ' VerifyInfo calls run and any one "*** NOT VERIFIED" adds a single alert.
        If Session("RFConsole") And (bl.VerifyInfo("File", drC("RFMPRPath").ToString, "pub.rfk") = "*** NOT VERIFIED" _
        Or bl.VerifyInfo("File", drC("RFPVTPath"), "pvt.rfk") = "*** NOT VERIFIED" _
        Or bl.VerifyInfo("Directory", drC("RFServerFilePath"), "") = "*** NOT VERIFIED" _
        Or bl.VerifyInfo("Password", drC("RFPVTPass"), "") = "*** NOT VERIFIED" _
        Or bl.VerifyInfo("Password", drC("RFServerMP"), "") = "*** NOT VERIFIED") Then
            lblErrCompany.Text &= "<li>Invalid Company Settings" & buildLink("AdminPage", "Company") & "</li>"
            pnlCommonAlerts.Visible = True
        End If

        ' A trial flag adds an alert but leaves everything else unchanged.
        If Session("TrialLicense") = True Then
            lblErrCompany.Text &= "<li>This is a trial License. Please contact Valrabex Enterprise to get the Production license file for your organization</li>"
            pnlCommonAlerts.Visible = True
        End If

        lblActiveCAL.Text = Session("CALCountValue")
        lblExpirationDate.Text = Session("AMPaidTillValue")

        ' Warns when the paid-till date is less than two months away, and also when it has already
        ' passed. Example: a date 45 days ahead shows "( 45 ) days", and a date 3 days past shows
        ' "( -3 ) days".
        If Session("AMPaidTillValue") <= DateAdd("m", 2, Now) Then
            lblExpirationDate.CssClass &= "warn"
            lblErrExpirationDate.Text &= "<li>Your License file is due to expire in ( " & DateDiff("d", Now, CDate(Session("AMPaidTillValue"))) & " ) days, which will disable your Console. Please contact Valrabex to purchase or extend your license</li>"
            pnlCommonAlerts.Visible = True
        End If

        ' Reads the UTC last-write time of ReadMe.txt in a directory reached by two GetParent
        ' calls from the application base directory. A missing file yields a very early time, so
        ' the release note stays hidden.
        Dim dateReadMe As Date = File.GetLastWriteTimeUtc(Directory.GetParent(Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory).ToString).ToString & "\ReadMe.txt")

        ' The release note shows for seven days after ReadMe.txt was last written.
        If DateAdd("d", 7, dateReadMe) >= DateTime.UtcNow Then
            lblReleaseNotes.Text = "<li> * New Release ( " & dateReadMe.ToString("d") & " ):" & buildLink("AdminPage", "Documentation") & "</li>"
            pnlInfo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Used to Show / Hide Dashboard Information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnShowDashboard_click(sender As Object, e As EventArgs) Handles btnShowDashboard.Click
        ' Tracing happens outside the Try, so a failure in trace is not caught by this handler.
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("btnShowDashboard_click", boolDebug, strDebugLocation)
        Try

            ' Show the Dashboard Options
            If btnShowDashboard.Text = "Show" Then
                btnShowDashboard.Text = "Hide"
                pnlDashboard.Visible = True
                blC.trace(" loadDashboard", boolDebug, strDebugLocation)
                loadDashboard()

                ' Collaps the Dashboard
            Else
                btnShowDashboard.Text = "Show"
                pnlDashboard.Visible = False
            End If

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valAdmin.ErrorMessage = strErr
                valAdmin.IsValid = False
                blC.trace(" strErr: " & strErr, boolDebug, strDebugLocation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Load Dashboard information
    ''' </summary>
    ''' <remarks></remarks>
    Sub loadDashboard()

        Dim da As New BL.DataAccess()

        ' Clears the dashboard labels because they are built by appending; without this, each Show
        ' click would repeat every item.
        lblRemainingUsersWarning.Text = ""
        lblErrUser.Text = ""
        lblErrGroup.Text = ""
        lblErrRFFile.Text = ""
        lblErrGSJob.Text = ""
        lblErrRecentGSJob.Text = ""
        lblErrCurrentGSJob.Text = ""
        lblErrMissedGSJob.Text = ""
        lblErCountGSJob.Text = ""

        ' Falls back to one license so the Integer.Parse below has a number to read.
        If blC.nz(lblActiveCAL.Text, "") = "" Then
            lblActiveCAL.Text = "1" ' Set basvalue to be 1, in case for any reason we didn't have a License Count
        End If

        blC.trace("  selJALVIRIOConsoleSummary", boolDebug, strDebugLocation)
        ' Table 0 is one row of counts, table 1 holds company paths and the domain, table 2 lists
        ' users, and tables 3 to 6 hold GS job data (recent, running, missed, error counts).
        Dim ds As DataSet = bl.selJALVIRIOConsoleSummary(Session("CID"), CBool(Session("RFConsole")), CBool(Session("GSConsole")))

        Dim intErrCount As Integer = 0

        Dim dr As DataRow

        dr = ds.Tables(0).Rows(0)
        Session("UserCount") = dr("UserCount").ToString
        lblActiveUsers.Text = Session("UserCount")

        blC.trace("  overLicencedUsersCount", boolDebug, strDebugLocation)

        ' Integer.Parse throws on a non-numeric label. Example: CAL 10 and 12 users give -2, which
        ' shows the warning with 2 unlicensed users.
        Dim intRemainingUsers As Integer = (Integer.Parse(lblActiveCAL.Text) - Integer.Parse(lblActiveUsers.Text))

        lblRemainingUsers.Text = intRemainingUsers
        ' If Remaining Users is less than 0
        If intRemainingUsers < 0 Then
            lblRemainingUsersWarning.Text &= "<li>Your User count has exceeded your CAL count (unlicensed users count: " & Math.Abs(intRemainingUsers).ToString & "), and all Console Services have been disabled. Please contact Valrabex Enterprise to purchase more licenses</li>"
            pnlRemainingUsers.Visible = True
        End If

        blC.trace("  UserIssueCount", boolDebug, strDebugLocation)
        ' These are the generic user and group warnings. The RF and GS branches clear and rewrite
        ' them, and when both flags are set the GS wording is the one left.
        If CDbl(dr("UserIssueCount").ToString) > 0 Then
            lblErrUser.Text &= "<li>" & dr("UserIssueCount").ToString & " Users with nothing assigned" & buildLink("AdminPage", "User") & "</li>"
            pnlDashboardWarns.Visible = True
        End If

        blC.trace("  GroupCount", boolDebug, strDebugLocation)

        Session("GroupCount") = dr("GroupCount").ToString
        lblActiveGroups.Text = Session("GroupCount")

        If CDbl(dr("GroupIssueCount").ToString) > 0 Then
            lblErrGroup.Text &= "<li>" & dr("GroupIssueCount").ToString & " Groups with nothing assigned" & buildLink("AdminPage", "Group") & "</li>"
            pnlDashboardWarns.Visible = True
        End If

        ' Collecting RoboForm Info
        If Session("RFConsole") Then
            ' Resets the generic warnings so the RF-specific wording replaces them.
            lblErrUser.Text = ""
            lblErrGroup.Text = ""
            pnlRoboForm.Visible = True

            blC.trace("  UserIssueCount", boolDebug, strDebugLocation)
            If CDbl(dr("UserIssueCount").ToString) > 0 Then
                lblErrUser.Text &= "<li>" & dr("UserIssueCount").ToString & " Users with no RoboForm Files assigned" & buildLink("AdminPage", "User") & "</li>"
                pnlDashboardWarns.Visible = True
            End If

            blC.trace("  GroupCount", boolDebug, strDebugLocation)
            Session("GroupCount") = dr("GroupCount").ToString
            lblActiveGroups.Text = Session("GroupCount")

            If CDbl(dr("GroupIssueCount").ToString) > 0 Then
                lblErrGroup.Text &= "<li>" & dr("GroupIssueCount").ToString & " Groups with no Users or RoboForm Files assigned" & buildLink("AdminPage", "Group") & "</li>"
                pnlDashboardWarns.Visible = True
            End If

            blC.trace("  RFFileCount", boolDebug, strDebugLocation)
            Session("RFFileCount") = dr("RFFileCount").ToString
            lblActiveRFFile.Text = Session("RFFileCount")

            If CDbl(dr("RFFileIssueCount").ToString) > 0 Then
                lblErrRFFile.Text &= "<li>" & dr("RFFileIssueCount").ToString & " RoboForm Files with no Users assigned" & buildLink("AdminPage", "User") & "</li>"
            End If


            ' Do RF File Checks here
            Dim intENPFileNeeded As Integer = 0
            Dim intLastStatusDateIssues As Integer = 0
            Dim intLastGSStatusDateIssues As Integer = 0

            ' RoboForm Section
            blC.trace("  RFMPRPath", boolDebug, strDebugLocation)
            ' Creates the shared folder if it is missing, so the GetFiles call in the loop has a
            ' directory to search.
            If Not Directory.Exists(ds.Tables(1).Rows(0)("RFMPRPath").ToString) Then
                Directory.CreateDirectory(ds.Tables(1).Rows(0)("RFMPRPath").ToString)
            End If

            For intdsC As Integer = 0 To ds.Tables(2).Rows.Count - 1

                blC.trace("  Check for ENP files", boolDebug, strDebugLocation)
                ' A user's data folder is created only when the path is not empty.
                If Not Directory.Exists(ds.Tables(2).Rows(intdsC)("RFDataPath").ToString) And blC.nz(ds.Tables(2).Rows(intdsC)("RFDataPath").ToString, "") <> "" Then
                    Directory.CreateDirectory(ds.Tables(2).Rows(intdsC)("RFDataPath").ToString)
                End If

                ' Looks for files named domain-user_*.enp. Example: domain "CORP" and user "jdoe"
                ' give the pattern "CORP-jdoe_*.enp".
                If Directory.GetFiles(ds.Tables(1).Rows(0)("RFMPRPath").ToString, ds.Tables(1).Rows(0)("DomainName").ToString & "-" & ds.Tables(2).Rows(intdsC)("UserName").ToString & "_*.enp").Length = 0 Then
                    ' A user counts as needing a file only if no match is in the shared folder and
                    ' none is in a non-empty data path. A user with an empty data path is never
                    ' counted.
                    If blC.nz(ds.Tables(2).Rows(intdsC)("RFDataPath").ToString, "") <> "" AndAlso Directory.GetFiles(ds.Tables(2).Rows(intdsC)("RFDataPath").ToString, ds.Tables(1).Rows(0)("DomainName").ToString & "-" & ds.Tables(2).Rows(intdsC)("UserName").ToString & "_*.enp").Length = 0 Then

                        intENPFileNeeded += 1
                    End If

                End If

                ' Check for last Status
                blC.trace("  RoboForm Status", boolDebug, strDebugLocation)
                ' Gets the user's status row through the "Status" mode; only the first row of the
                ' first table is read.
                Dim dslastStatus As DataSet = da.JALVIRIOUser("Status", blC.nz(ds.Tables(2).Rows(intdsC)("UID").ToString, 0), Session("CID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)
                ' if no Status or more then 1 week ago

                If CDate(blC.nz(dslastStatus.Tables(0).Rows(0)("RFStatusDate").ToString, "1/1/1900")) < DateAdd("d", -7, Now) Then
                    intLastStatusDateIssues += 1
                End If
                ' End check
                blC.trace("  GalraTro Status", boolDebug, strDebugLocation)

                ' The GS status count is collected only in this RF loop, yet it is reported under
                ' the GS job label.
                If CDate(blC.nz(dslastStatus.Tables(0).Rows(0)("GSStatusDate").ToString, "1/1/1900")) < DateAdd("d", -7, Now) Then
                    intLastGSStatusDateIssues += 1
                End If
            Next

            blC.trace("  lblErrRFFile", boolDebug, strDebugLocation)
            If intLastStatusDateIssues > 0 Then
                lblErrRFFile.Text &= "<li>" & intLastStatusDateIssues & " Users have never Synced or last Synced more than 7 days ago" & buildLink("AdminPage", "User") & "</li>"
            End If

            ' GalraTro Section

            blC.trace("  lblErrGSJob", boolDebug, strDebugLocation)
            If intLastGSStatusDateIssues > 0 Then
                lblErrGSJob.Text &= "<li>" & intLastGSStatusDateIssues & " Users have never Synced or last Synced more than 7 days ago" & buildLink("AdminPage", "User") & "</li>"
            End If

            blC.trace("  lblErrRFFile", boolDebug, strDebugLocation)
            If intENPFileNeeded > 0 Then
                lblErrRFFile.Text &= "<li>" & intENPFileNeeded & " Users do not have an ENP file" & buildLink("AdminPage", "User") & "</li>"
            End If

            blC.trace("  lblActiveRFJob", boolDebug, strDebugLocation)
            ' Job and template totals come straight from the summary row with no threshold check.
            lblActiveRFJob.Text = dr("RFJobCount").ToString
            lblActiveRFTemplate.Text = dr("RFTemplateCount").ToString

            blC.trace("  pnlRf", boolDebug, strDebugLocation)
            ' The RF panel opens only if the RF file label has some content.
            If Not String.IsNullOrEmpty(lblErrRFFile.Text) Then
                pnlRf.Visible = True
            End If

        End If

        ' Collecting GalraTro Info
        If Session("GSConsole") Then
            ' Clears the user and group warnings again, so with both flags set the GS wording
            ' replaces the RF wording.
            lblErrUser.Text = ""
            lblErrGroup.Text = ""
            pnlGalraTro.Visible = True

            blC.trace("  UserIssueCount", boolDebug, strDebugLocation)
            If CDbl(dr("UserIssueCount").ToString) > 0 Then
                lblErrUser.Text &= "<li>" & dr("UserIssueCount").ToString & " Users with no GalraTro Jobs assigned" & buildLink("AdminPage", "User") & "</li>"
                pnlDashboardWarns.Visible = True
            End If

            blC.trace("  GroupCount", boolDebug, strDebugLocation)
            Session("GroupCount") = dr("GroupCount").ToString
            lblActiveGroups.Text = Session("GroupCount")

            If CDbl(dr("GroupIssueCount").ToString) > 0 Then
                lblErrGroup.Text &= "<li>" & dr("GroupIssueCount").ToString & " Groups with no Users or GalraTro Jobs assigned" & buildLink("AdminPage", "Group") & "</li>"
                pnlDashboardWarns.Visible = True
            End If

            blC.trace("  GSJobCount", boolDebug, strDebugLocation)
            ' The job count is saved in session and also shown, like the other totals.
            Session("GSJobCount") = dr("GSJobCount").ToString
            lblActiveGSJob.Text = dr("GSJobCount").ToString

            If CDbl(dr("GSJobIssueCount").ToString) > 0 Then
                lblErrGSJob.Text &= "<li>" & dr("GSJobIssueCount").ToString & " Jobs with no Users assigned" & buildLink("AdminPage", "User") & "</li>"
            End If

            ' Do GS Checks here
            intErrCount = 0

            ' Recently Run
            blC.trace("  Recently Run Jobs", boolDebug, strDebugLocation)

            ' The row count of table 3 is stored as label text, and the loop below reads its bound
            ' back from that text.
            lblRecentGSJob.Text = ds.Tables(3).Rows.Count

            For intdsC As Integer = 0 To CDbl(lblRecentGSJob.Text) - 1
                ' A recent job whose last status is older than seven days counts as stale.
                If CDate(ds.Tables(3).Rows(intdsC)("JobStatusDate").ToString) < DateAdd("d", -7, Now) Then
                    intErrCount += 1
                End If
            Next

            blC.trace("  lblErrRecentGSJob", boolDebug, strDebugLocation)
            If intErrCount > 0 Then
                lblErrRecentGSJob.Text &= "<li>" & intErrCount & " Jobs last ran more than 7 days ago</li>"
            End If

            ' Currently Running
            blC.trace("  lblCurrentGSJob", boolDebug, strDebugLocation)
            lblCurrentGSJob.Text = ds.Tables(4).Rows.Count

            intErrCount = 0
            For intdsC As Integer = 0 To CDbl(lblCurrentGSJob.Text) - 1
                ' A running job whose status date is more than an hour old counts as long-running.
                ' Example: a status from 90 minutes ago counts, one from 30 minutes ago does not.
                If CDate(ds.Tables(4).Rows(intdsC)("JobStatusDate").ToString) < DateAdd("h", -1, Now) Then
                    intErrCount += 1
                End If
            Next

            blC.trace("  lblErrCurrentGSJob", boolDebug, strDebugLocation)
            If intErrCount > 0 Then
                lblErrCurrentGSJob.Text &= "<li>" & intErrCount & " Jobs running more than 1 hour</li>"
            End If


            ' Missed Runs
            blC.trace("  lblErrMissedGSJob", boolDebug, strDebugLocation)
            ' Each row of table 5 counts as one job with missed runs.
            If ds.Tables(5).Rows.Count > 0 Then
                lblErrMissedGSJob.Text &= "<li>" & ds.Tables(5).Rows.Count & " Jobs missed runs</li>"
            End If


            ' GS Errors
            intErrCount = 0
            Dim intErrCount1 As Integer = 0
            Dim intErrCount7 As Integer = 0
            Dim intErrCount31 As Integer = 0

            blC.trace("  intRecCount", boolDebug, strDebugLocation)
            For intdsC As Integer = 0 To ds.Tables(6).Rows.Count - 1
                ' Adds up the per-row error counts for the 1, 7 and 31 day windows; nz substitutes
                ' 0 for an empty value.
                intErrCount1 += blC.nz(ds.Tables(6).Rows(intdsC)("ErrCount1").ToString, 0)
                intErrCount7 += blC.nz(ds.Tables(6).Rows(intdsC)("ErrCount7").ToString, 0)
                intErrCount31 += blC.nz(ds.Tables(6).Rows(intdsC)("ErrCount31").ToString, 0)

            Next

            blC.trace("  lblErCountGSJob", boolDebug, strDebugLocation)
            If intErrCount1 > 0 Then
                lblErCountGSJob.Text &= "<li /> - " & intErrCount1 & " Errors in the last 1 day</li>"
            End If
            If intErrCount7 > 0 Then
                lblErCountGSJob.Text &= "<li /> - " & intErrCount7 & " Errors in the last 7 days</li>"
            End If
            If intErrCount31 > 0 Then
                lblErCountGSJob.Text &= "<li /> - " & intErrCount31 & " Errors in the last 31 days </li>"
            End If

            blC.trace("  pnlGs", boolDebug, strDebugLocation)
            ' The GS panel opens if any of the five GS warning labels has content; the Not over
            ' the And of the empty checks is that test.
            If Not (String.IsNullOrEmpty(lblErrMissedGSJob.Text) And String.IsNullOrEmpty(lblErCountGSJob.Text) And String.IsNullOrEmpty(lblErrGSJob.Text) And String.IsNullOrEmpty(lblErrRecentGSJob.Text) And String.IsNullOrEmpty(lblErrCurrentGSJob.Text)) Then
                pnlGs.Visible = True
            End If

        End If

        ' End of GS Section

    End Sub

#End Region

#Region "Plots Functions"
    'Jquery Flot - Call functions
    <WebMethod()>
    Public Shared Function GetGsJobRunCountByDays() As String
        ' Shared page method with no page instance, so the company id comes from
        ' HttpContext.Current.Session, and the returned string goes to the chart script.
        Dim da As New BL.DataAccess()
        Dim strResult As String = da.Plots.GetGsJobRunCountByDays(HttpContext.Current.Session("CID"))
        Return strResult
    End Function

    <WebMethod()>
    Public Shared Function GetGsTop10JobsLastWeek() As String
        ' Same pattern as the daily run count: the session company id is passed in and the string
        ' returned as it comes.
        Dim da As New BL.DataAccess()
        Dim strResult As String = da.Plots.GetGsTop10JobsLastWeek(HttpContext.Current.Session("CID"))
        Return strResult
    End Function

    <WebMethod()>
    Public Shared Function GetGsLastTasksRunsResult() As String
        ' The client method name differs from the data-access call it wraps, GetGsLastRunsData.
        Dim da As New BL.DataAccess()
        Dim strResult As String = da.Plots.GetGsLastRunsData(HttpContext.Current.Session("CID"))
        Return strResult
    End Function

#End Region

#Region "Dashboard Functions"
    'HTMLgasmicPieTable - Call functions
    ' Provide Drive Info for HTMLgasmicPieTable
    <WebMethod()>
    Public Shared Function GetFreeDiscSpace(disc As String) As String
        ' Bytes per gigabyte (1024 cubed), used to scale both figures.
        Dim gb As Double = 1024 ^ 3
        ' The disc argument is a drive name such as "C:\", as GetDriveLetters returns.
        Dim tmp As IO.DriveInfo = My.Computer.FileSystem.GetDriveInfo(disc)
        ' Example: 53,687,091,200 free bytes divided by 1024^3 gives 50 GB.
        Dim freeGb As Decimal = Decimal.Parse(tmp.AvailableFreeSpace / gb).ToString()
        Dim usedGb As Decimal = Decimal.Parse(((tmp.TotalSize - tmp.AvailableFreeSpace) / gb).ToString())
        ' Produces a nested-array string for the pie chart, for example [[["Free", 50],["Used",
        ' 200]]] for 50 GB free of 250 GB.
        Dim res As String = String.Format("[[[""Free"", {0}],[""Used"", {1}]]]",
    freeGb, usedGb)
        Return res
    End Function

    <WebMethod()>
    Public Shared Function GetDriveLetters() As List(Of String)
        ' Lists every drive the machine reports; only fixed drives are kept below.
        Dim list As ReadOnlyCollection(Of System.IO.DriveInfo) = My.Computer.FileSystem.Drives
        Dim res As List(Of String) = New List(Of String)()
        For Each drive As System.IO.DriveInfo In list
            ' Fixed drives only, so removable, network and optical drives never appear as chart
            ' choices.
            If (drive.DriveType.Equals(IO.DriveType.Fixed)) Then
                res.Add(drive.Name)
            End If
        Next
        Return res
    End Function
#End Region

End Class
