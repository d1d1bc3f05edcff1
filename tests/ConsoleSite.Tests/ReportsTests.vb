Imports Xunit

''' <summary>The three report pages, as the report menu and the dashboards link to them.</summary>
Public Class ReportsTests

    ''' <summary>
    ''' Each call logs in afresh as the administrator, then opens the page.
    ''' </summary>
    Private Shared Function Admin(ByVal page As String) As SiteSession
        Return SiteSession.Administrator().Get(page)
    End Function

    <Fact>
    Public Sub TheReportRightOpensTheViewerWhichSendsAVisitWithoutAReportToTheMenu()
        Dim bl As New BL.JALVIRIOConsoleBL
        bl.updJALVIRIOUser(0, 1, "reporter", "Reporter", "reporter@valrabex.test", "Reporter1", "", "", "", "", "", "", "", "", "", "", 0)
        ' The reporter user gets rights value 5 without being an administrator.
        bl.updJALVIRIOUserAdmin(bl.selJALVIRIOUser(0, 1, "reporter").Tables(0).Rows(0)("UID"), "5")
        Dim reporter As SiteSession = New SiteSession().Get("index.aspx").Post("btnLogin", "Email", "reporter", "Password", "Reporter1")
        Assert.DoesNotContain("Bad User", reporter.Get("Admin/ReportViewer.aspx?rptName=JALVIRIOUser_RF&.aspx").Text)
        ' Without rptName, the viewer ends on the report menu instead.
        Assert.EndsWith("/Admin/Report.aspx", reporter.Get("Admin/ReportViewer.aspx").Url.AbsolutePath)
        ' A user who is not an administrator sees the administrative tools disabled.
        Assert.Contains("id=""ctl00_mnuNavAdmin"" class=""aspNetDisabled menu""", reporter.Html)
    End Sub

    <Fact>
    Public Sub TheReportGridShowsTheCompanysRowsOrNone()
        Dim users As SiteSession = Admin("Admin/ReportViewer.aspx?rptName=JALVIRIOUser_RF&.aspx")
        Assert.Contains("Roboform users", users.Text)
        Assert.Contains("admin@valrabex.test", users.Text)
        Dim runs As SiteSession = users.Get("Admin/ReportViewer.aspx?rptName=CurrentlyRunning&.aspx")
        Assert.Contains("Currently Running", runs.Text)
        ' Takes the HTML from the first JobStatusValue to the next closing table tag and requires
        ' no data cell there, so the grid renders only its header; Substring throws if that text
        ' is missing.
        Assert.DoesNotContain("<td>", runs.Html.Substring(runs.Html.IndexOf("JobStatusValue")).Split({"</table>"}, StringSplitOptions.None)(0))
        Assert.Contains("This report is not yet configured", runs.Get("Admin/ReportViewer.aspx?rptName=Nothing&.aspx").Text)

        ' A file or user of another company, named in the address, shows no history here.
        Using connection As New MySqlConnector.MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO").ConnectionString)
            connection.Open()
            ' INSERT IGNORE lets a rerun pass over a company 2 row that already exists.
            Call New MySqlConnector.MySqlCommand("INSERT IGNORE INTO Company (CID, CompanyName) VALUES (2, 'Other Tenant')", connection).ExecuteNonQuery()
        End Using
        Dim bl As New BL.JALVIRIOConsoleBL
        bl.updJALVIRIOUser(0, 2, "tenant2", "Tenant Two", "tenant2@other.test", "Tenant2", "", "", "", "", "", "", "", "", "", "", 0)
        bl.updRFFile(0, 2, "/tmp/", "tenant2.rfp", "", "", "", "", "")
        Dim uid As Integer = bl.selJALVIRIOUser(0, 2, "tenant2").Tables(0).Rows(0)("UID")
        Dim fid As Integer = bl.findDupRFFile(0, 2, "tenant2.rfp").Tables(0).Rows(0)("FID")
        ' Links the other company's user to its file, which gives the file one history row.
        Call New BL.DataAccess().RFDistribution("INSERT", uid, fid)
        ' The data layer does return that row for company 2, so its absence on the pages below
        ' comes from their company filtering.
        Assert.Equal(1, bl.selRFFile_History(fid, 2, "").Tables(0).Rows.Count)
        Assert.DoesNotContain("tenant2", runs.Get("Admin/ReportViewer.aspx?rptName=FileHistory&FID=" & fid & "&.aspx").Html)
        Assert.DoesNotContain("tenant2", runs.Get("Admin/reports/JALVIRIOReportSimple.aspx?rptName=FileHistory&FID=" & fid).Html)
        ' The same holds when the user, rather than the file, is named in the address.
        Assert.DoesNotContain("tenant2", runs.Get("Admin/reports/JALVIRIOReportSimple.aspx?rptName=UserHistory&UID=" & uid).Html)
    End Sub

    <Fact>
    Public Sub TheReportViewerLaysOutEachDataSourceUnderTheReportsTitle()
        Dim report As SiteSession = Admin("Admin/reports/JALVIRIOReport.aspx?rptName=JALVIRIOUser_RF")
        Assert.Contains("RoboForm Users", report.Text)
        Assert.Matches("<td>admin</td>", report.Html)
        Dim missed As SiteSession = report.Get("Admin/reports/JALVIRIOReport.aspx?rptName=MissedRun")
        Assert.Contains("Missed Job Runs", missed.Text)
        ' With no rows, no data cell appears anywhere on the page.
        Assert.DoesNotContain("<td>", missed.Html)
    End Sub

    <Fact>
    Public Sub TheSimpleReportShowsRowsOrSaysTheReportIsNotReady()
        Dim users As SiteSession = Admin("Admin/reports/JALVIRIOReportSimple.aspx?rptName=GsUser")
        Assert.Matches("<td>admin</td>", users.Html)
        ' An unknown report name gets the not-ready message instead of a grid.
        Assert.Contains("this report is not yet ready", users.Get("Admin/reports/JALVIRIOReportSimple.aspx?rptName=Nothing").Text)
    End Sub

End Class
