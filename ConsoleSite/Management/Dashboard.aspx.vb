''' <summary>
''' The console's dashboard in the new skin: users and groups against the licence's CAL count,
''' the warnings for what has nothing assigned and the GalraTro job counts, as the admin home
''' (Admin.aspx) shows them.
''' </summary>
Partial Public Class Dashboard
    Implements IRequiresSessionState

    ''' <summary>
    ''' bl supplies the summary data set that loadDashboard reads; blC supplies the trace, nz and
    ''' ProcessUnhandledException calls that every handler here uses.
    ''' </summary>
    Private bl As New BL.JALVIRIOConsoleBL
    Private blC As New BL.JALVIRIOCommon
    ''' <summary>
    ''' Debug tracing is on only when the DebugMode setting is exactly "1"; any other value or a
    ''' missing setting turns it off.
    ''' </summary>
    Private boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Private strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' ShowError reports this text only when it is non-empty, so it must stay empty unless a
    ''' handler has an error to show.
    ''' </summary>
    Private strErr As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        blC.trace("Dashboard - Page_Load", boolDebug, strDebugLocation)
        ' Loads only on the first request; postbacks come through the button handler instead. When
        ' the label is absent the page returns before the Try, so ShowError does not run.
        If IsPostBack Or lblActiveUsers Is Nothing Then Return
        Try
            pnlDashboard.Visible = True
            loadDashboard()
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            ShowError()
        End Try
    End Sub

    Private Sub btnShowDashboard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowDashboard.Click
        Try
            ' The button's own text holds the toggle state. Hiding only hides the GS panel, and
            ' the other panels keep whatever visibility they already had.
            If btnShowDashboard.Text = "Show" Then
                btnShowDashboard.Text = "Hide"
                loadDashboard()
            Else
                btnShowDashboard.Text = "Show"
                pnlGalraTro.Visible = False
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            ShowError()
        End Try
    End Sub

    Private Sub ShowError()
        If strErr <> "" Then
            ' Setting IsValid to False on the validator is what makes the message appear on the
            ' page.
            valAdmin.ErrorMessage = strErr
            valAdmin.IsValid = False
        End If
    End Sub

    Private Sub AddWarning(ByVal lbl As Label, ByVal strText As String)
        ' Appends rather than replaces, so several warnings in one label become successive list
        ' items. The text is not encoded, so the link markup from buildLink renders as HTML.
        lbl.Text &= "<li>" & strText & "</li>"
    End Sub

    Sub loadDashboard()
        Dim master As JALVIRIOConsoleNew = CType(Me.Master, JALVIRIOConsoleNew)
        ' The two console flags default to False when missing from the session. The result is used
        ' by position: table 0 holds the single counts row, tables 3 to 5 hold recent, running and
        ' missed jobs, and table 6 holds the error counts.
        Dim ds As DataSet = bl.selJALVIRIOConsoleSummary(Session("CID"), CBool(blC.nz(Session("RFConsole"), False)), CBool(blC.nz(Session("GSConsole"), False)))
        Dim dr As DataRow = ds.Tables(0).Rows(0)

        Session("UserCount") = dr("UserCount").ToString
        Session("GroupCount") = dr("GroupCount").ToString
        lblActiveUsers.Text = Session("UserCount")
        lblActiveGroups.Text = Session("GroupCount")
        ' A missing CAL count counts as 0. For example, 50 CALs and 53 users gives -3, and the
        ' warning reports 3 unlicensed users.
        Dim intRemainingUsers As Integer = CInt(blC.nz(Session("CALCountValue"), 0)) - CInt(dr("UserCount"))
        lblRemainingUsers.Text = intRemainingUsers
        If intRemainingUsers < 0 Then
            AddWarning(lblRemainingUsersWarning, "Your User count has exceeded your CAL count (unlicensed users count: " & Math.Abs(intRemainingUsers) & "), and all Console Services have been disabled. Please contact Valrabex Enterprise to purchase more licenses")
            pnlRemainingUsers.Visible = True
        End If
        If CInt(dr("UserIssueCount")) > 0 Then
            AddWarning(lblErrUser, dr("UserIssueCount") & " Users with nothing assigned" & master.buildLink("AdminPage", "User"))
            pnlDashboardWarns.Visible = True
        End If
        If CInt(dr("GroupIssueCount")) > 0 Then
            AddWarning(lblErrGroup, dr("GroupIssueCount") & " Groups with nothing assigned" & master.buildLink("AdminPage", "Group"))
            pnlDashboardWarns.Visible = True
        End If

        ' Without the GS flag everything below is skipped, so the GS panel stays as the markup
        ' left it.
        If Not CBool(blC.nz(Session("GSConsole"), False)) Then Return
        pnlGalraTro.Visible = True
        Session("GSJobCount") = dr("GSJobCount").ToString
        lblActiveGSJob.Text = dr("GSJobCount").ToString
        If CInt(dr("GSJobIssueCount")) > 0 Then
            AddWarning(lblErrGSJob, dr("GSJobIssueCount") & " Jobs with errors in the last 7 days" & master.buildLink("AdminPage", "GSJob"))
        End If
        lblRecentGSJob.Text = ds.Tables(3).Rows.Count
        ' DataTable.Select needs a #-delimited date in month/day/year order. Rows whose
        ' JobStatusDate falls before now minus 7 days count as old.
        Dim intOld As Integer = ds.Tables(3).Select("JobStatusDate < #" & Now.AddDays(-7).ToString("MM/dd/yyyy HH:mm:ss") & "#").Length
        If intOld > 0 Then AddWarning(lblErrRecentGSJob, intOld & " Jobs last ran more than 7 days ago")
        lblCurrentGSJob.Text = ds.Tables(4).Rows.Count
        ' Same filter on the running jobs, with a one-hour cutoff.
        Dim intLong As Integer = ds.Tables(4).Select("JobStatusDate < #" & Now.AddHours(-1).ToString("MM/dd/yyyy HH:mm:ss") & "#").Length
        If intLong > 0 Then AddWarning(lblErrCurrentGSJob, intLong & " Jobs running more than 1 hour")
        If ds.Tables(5).Rows.Count > 0 Then AddWarning(lblErrMissedGSJob, ds.Tables(5).Rows.Count & " Jobs missed runs")
        Dim errors As DataRow = ds.Tables(6).Rows(0)
        ' These read columns ErrCount1, ErrCount7 and ErrCount31, and each non-zero period adds
        ' its own line.
        For Each period As String In New String() {"1", "7", "31"}
            If CInt(errors("ErrCount" & period)) > 0 Then
                AddWarning(lblErCountGSJob, errors("ErrCount" & period) & " Errors in the last " & period & " day(s)")
            End If
        Next
        ' The panel shows when any of the five GS warning labels has text.
        pnlGs.Visible = (lblErrMissedGSJob.Text & lblErCountGSJob.Text & lblErrGSJob.Text & lblErrRecentGSJob.Text & lblErrCurrentGSJob.Text) <> ""
    End Sub

End Class
