Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The console site's front door and frame, through its test instance (see dev.sh test).</summary>
Public Class ConsoleSiteTests

    ''' <summary>
    ''' Shown once the credentials pass, because the test install has no valid licence.
    ''' </summary>
    Private Const Refused As String = "The license file has been edited and is no longer valid."
    Private Const WrongLogin As String = "Invalid UserName and/or Password. Please check your credentials and try again."

    Private Shared Function LogIn(ByVal page As String, ByVal user As String, ByVal password As String) As SiteSession
        ' Opens the page in a new session and posts the credentials with btnLogin.
        Return New SiteSession().Get(page).Post("btnLogin", "Email", user, "Password", password)
    End Function

    <Fact>
    Public Sub LoginIsRefusedWithoutALicenseAndTheLicenseDataCanBeMailed()
        Dim visitor As SiteSession = LogIn("index.aspx", "admin", "Admin123")
        Assert.Contains(Refused, visitor.Text)
        ' Counts mails already dropped so that the single new one can be found; a missing folder
        ' counts as zero.
        Dim before As Integer = If(Directory.Exists(MailDir), Directory.GetFiles(MailDir).Length, 0)
        visitor.Post("btnSendLicData")
        Assert.Contains("Data has been sent to Valrabex Systems for License File Creation", visitor.Text)
        ' Sorted by write time so that Last is the mail this post produced.
        Dim mails() As String = Directory.GetFiles(MailDir).OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray
        Assert.Equal(before + 1, mails.Length)
        ' The licence string's fields are empty because no licence file exists.
        Assert.Contains("License File String: | | ", File.ReadAllText(mails.Last))
        Assert.Matches("Version: \d", File.ReadAllText(mails.Last))
        Assert.Contains(Refused, LogIn("Default.aspx", "admin", "Admin123").Text)
    End Sub

    <Fact>
    Public Sub WrongOrEmptyCredentialsAreRejectedBeforeTheLicenseCheck()
        Assert.Contains(WrongLogin, LogIn("index.aspx", "admin", "wrong").Text)
        ' Empty credentials are stopped before the licence check, so its message never shows.
        Assert.DoesNotContain(Refused, LogIn("index.aspx", "", "").Text)
        Dim galratro As SiteSession = New SiteSession().Get("galratro.aspx")
        ' This login page uses its own field names.
        galratro.Post("btnLogin", "txtEmailLogin", "admin", "txtPasswordLogin", "wrong")
        Assert.Contains(WrongLogin, galratro.Text)
        galratro.Post("btnLogin", "txtEmailLogin", "admin", "txtPasswordLogin", "Admin123")
        Assert.Contains("The license file has been edited and is no longer valid. Please contact Northwind Software", galratro.Text)
    End Sub

    <Fact>
    Public Sub TheConsoleFrameLetsInOnlyLoggedInUsersWithThePagesRight()
        Dim anonymous As SiteSession = New SiteSession().Get("Management/Dashboard.aspx")
        ' An anonymous request is redirected to default.aspx with a login message.
        Assert.EndsWith("/default.aspx", anonymous.Url.AbsolutePath)
        Assert.Contains("You must log in before you can view this page", anonymous.Text)

        Dim da As New BL.DataAccess
        ' A user who is in no group, to test page rights.
        da.JALVIRIOUser("INSERT", 0, 1, "norights", "No Rights", "norights@valrabex.test", "NoRights1")
        ' The dashboard, where the login leads, opens for every user; another page needs its right.
        Dim noRights As SiteSession = LogIn("index.aspx", "norights", "NoRights1").Get("Management/Dashboard.aspx")
        Assert.Contains("No Rights", noRights.Text)
        ' Admin/User.aspx needs a right this user lacks.
        Assert.Contains("You tried to access a page for which you do not have permission", noRights.Get("Admin/User.aspx").Text)
    End Sub

    <Fact>
    Public Sub TheCommandLineBuilderBuildsAJobsCommandFromItsFolders()
        Dim builder As SiteSession = SiteSession.Administrator().Get("GSCommand.aspx").Change("folderbuilderRight$ddlFileSystem", "FTP")
        Assert.Contains(">ftp://<", builder.Html)
        builder.Post("btnCapture", "txtJobName", "Nightly", "folderbuilderLeft$txtFileSystem", "C:\Data", "folderbuilderRight$txtFileSystem", "host/dir")
        Assert.Contains("job &quot;Nightly&quot; /sync ", builder.Html)
        Assert.Contains("/f1=&quot;file:///C:\Data&quot;", builder.Html)
        Assert.Contains("/f2=&quot;ftp://host/dir&quot;", builder.Html)
    End Sub

    <Fact>
    Public Sub TheDashboardCountsTheCompanysUsersAndLogoutEndsTheSession()
        ' The expected count comes from the same summary the dashboard reads.
        Dim users As Integer = New BL.JALVIRIOConsoleBL().selJALVIRIOConsoleSummary(1, False, False).Tables(0).Rows(0)("UserCount")
        Dim admin As SiteSession = LogIn("index.aspx", "admin", "Admin123").Get("Management/Dashboard.aspx")
        Assert.Matches("\b" & users & "\s+Active Users", admin.Text)
        ' The test data holds more users than the licence's CAL count.
        Assert.Contains("Your User count has exceeded your CAL count", admin.Text)
        ' The licence's warnings are shown once, also after a plain postback.
        Assert.Equal(2, admin.Post("__EVENTTARGET").Text.Split({"due to expire"}, StringSplitOptions.None).Length)
        ' Logging out returns to index.aspx, and the dashboard afterwards redirects to
        ' default.aspx.
        admin.PostBack("btnLogout")
        Assert.EndsWith("/index.aspx", admin.Url.AbsolutePath)
        Assert.Contains("You are now logged out", admin.Text)
        Assert.EndsWith("/default.aspx", admin.Get("Management/Dashboard.aspx").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub ASiteAdministratorSwitchesTheCompanyInTheFrame()
        ' Company 0 is inserted straight into MySQL; NO_AUTO_VALUE_ON_ZERO stops a 0 in the
        ' auto-increment column from being replaced by a new ID, and INSERT IGNORE lets reruns
        ' pass over the existing row.
        Using connection As New MySqlConnector.MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO").ConnectionString)
            connection.Open()
            Dim sql As New MySqlConnector.MySqlCommand("SET SESSION sql_mode = 'NO_AUTO_VALUE_ON_ZERO'; " &
                "INSERT IGNORE INTO Company (CID, CompanyName) VALUES (@CID, @Name)", connection)
            sql.Parameters.AddWithValue("@CID", 0)
            sql.Parameters.AddWithValue("@Name", "Valrabex Hosting")
            sql.ExecuteNonQuery()
        End Using
        Dim bl As New BL.JALVIRIOConsoleBL
        ' A company-0 user made administrator through updJALVIRIOUserAdmin is the one the frame
        ' shows the company list to.
        bl.updJALVIRIOUser(0, 0, "siteadmin", "Site Admin", "siteadmin@valrabex.test", "SiteAdmin1", "", "", "", "", "", "", "", "", "", "", 0)
        bl.updJALVIRIOUserAdmin(bl.selJALVIRIOUser(0, 0, "siteadmin").Tables(0).Rows(0)("UID"), "1")
        Dim admin As SiteSession = LogIn("index.aspx", "siteadmin", "SiteAdmin1").Get("Management/Dashboard.aspx")
        Assert.Contains("Valrabex Hosting", admin.Text)
        ' Choosing company 1 moves the session to that company and lands on Admin/Admin.aspx.
        admin.Change("ddlCompanyList", "1")
        Assert.EndsWith("/Admin/Admin.aspx", admin.Url.AbsolutePath)
        Assert.Contains("Valrabex Systems Inc.", admin.Get("Management/Dashboard.aspx").Text)
    End Sub

    <Fact>
    Public Sub ANewDeviceIsConfirmedByItsUsersConsoleLoginOnlyUnderALicence()
        Dim da As New BL.DataAccess
        da.JALVIRIOUser("INSERT", 0, 1, "device", "Device Owner", "device@valrabex.test", "Device1")
        Dim uid As String = da.JALVIRIOUser("SELECT", , 1, "device").Tables(0).Rows(0)("UID").ToString
        Dim setup As String = New BL.JALVIRIOConsoleBL().newUserSetup(uid, 1, "PC-7", False, False, "")
        ' newUserSetup answers with a fixed prefix followed by the key, so the key is everything
        ' after it.
        Dim key As String = setup.Substring("newUserSetup Started - Password: ".Length)
        ' Escaped so the key survives the query string unchanged.
        Dim page As SiteSession = New SiteSession().Get("ConfirmUser.aspx?UID=" & uid & "&CID=1&Key=" & Uri.EscapeDataString(key))
        page.Post("btnLogin", "Email", "admin", "Password", "Admin123")
        ' Only the device's own user may confirm it; another valid login is refused.
        Assert.Contains("Invalid UserName and/or Password for this confirmation", page.Text)
        page.Post("btnLogin", "Email", "device", "Password", "Device1")
        ' The right user reaches the licence refusal, and this page offers no button to send
        ' licence data.
        Assert.Contains("This software has expired", page.Text)
        Assert.DoesNotContain("btnSendLicData", page.Html)
        ' The refused page did not use up the key, so ConfirmUser still completes with it.
        Assert.Equal("ConfirmUser Complete", New BL.JALVIRIOConsoleBL().ConfirmUser(uid, 1, "device", key, "", False, ""))
    End Sub

    <Fact>
    Public Sub TheDocumentationPageShowsEveryProductWithoutASingleConsoleLicense()
        Dim docs As SiteSession = New SiteSession().Get("Docs.aspx")
        ' Documentation for each product is shown without any licence.
        Assert.Contains("RoboForm Console Documentation:", docs.Text)
        Assert.Contains("GalraTro Console Documentation:", docs.Text)
    End Sub

    Private Shared ReadOnly Property MailDir As String
        Get
            ' Folder where the site's sent mail is dropped as files.
            Return Environment.GetEnvironmentVariable("MAIL_DIR")
        End Get
    End Property

End Class
