Imports Xunit

''' <summary>The newer skin: /login, the app master's gate and links, the home page and the company settings.</summary>
Public Class NewSkinTests

    ''' <summary>
    ''' Logs in on the newer login page instead of index.aspx and returns the session as the page
    ''' stands after the post.
    ''' </summary>
    Private Shared Function LogIn(ByVal user As String, ByVal password As String) As SiteSession
        Return New SiteSession().Get("login").Post("btnLogin", "Email", user, "Password", password)
    End Function

    <Fact>
    Public Sub TheLoginChecksTheCredentialsThenTheLicenseAndSendsTheLicenseData()
        Assert.Contains("Invalid UserName and/or Password.", LogIn("admin", "wrong").Text)
        ' Empty credentials get the same message as a wrong password.
        Assert.Contains("Invalid UserName and/or Password.", LogIn("", "").Text)
        Dim admin As SiteSession = LogIn("admin", "Admin123")
        ' Even correct credentials stay on the login page, because the license check that comes
        ' after them fails.
        Assert.EndsWith("/login.aspx", admin.Url.AbsolutePath)
        Assert.Contains("The license file has been edited and is no longer valid.", admin.Text)
        ' The mail directory's files are counted before the send, so the assertion below needs
        ' exactly one new file.
        Dim sent As Integer = IO.Directory.GetFiles(Environment.GetEnvironmentVariable("MAIL_DIR")).Length
        Assert.Contains("Data has been sent to Valrabex for License File Creation", admin.Post("btnSendLicData").Text)
        Assert.Equal(sent + 1, IO.Directory.GetFiles(Environment.GetEnvironmentVariable("MAIL_DIR")).Length)
    End Sub

    <Fact>
    Public Sub TheHomeAndSettingsPagesWorkBehindTheLicenseAndLogoutThanksTheUser()
        ' Asking for app ends on /app/index.aspx, so the license failure above does not block the
        ' home page.
        Dim admin As SiteSession = LogIn("admin", "Admin123").Get("app")
        Assert.EndsWith("/app/index.aspx", admin.Url.AbsolutePath)
        Assert.Matches("Company:\s*Valrabex Systems Inc\.", admin.Text)
        ' 400 is outside the allowed range of 1 to 365, so nothing is saved.
        admin.Get("app/settings/").Post("btnSave", "DistArchive", "400")
        Assert.Contains("must be an integer value between 1 and 365", admin.Text)
        admin.Post("btnSave", "CompanyName", "Valrabex Skin Test", "DistArchive", "30")
        Assert.Contains("Your data for 'Valrabex Skin Test' has been saved.", admin.Text)
        ' The saved value is checked in the company's row in the database, not only on the page.
        Assert.Equal("30", New BL.JALVIRIOConsoleBL().selJALVIRIOCompany(1).Tables(0).Rows(0)("DistArchive").ToString)
        Assert.Contains(">True<", admin.Post("btnTestAD", "txtConnectionUserName", "administrator", "txtConnectionPassword", "Directory1").Html)
        Assert.Contains(">False<", admin.Post("btnTestAD", "txtConnectionUserName", "administrator", "txtConnectionPassword", "wrong").Html)
        Assert.Contains("Email sent", admin.Post("btnSendEmail", "txtEmail", "it@valrabex.test").Text)
        ' Puts back the company name and archive days, since the home-page assertion above matches
        ' that name.
        admin.Post("btnSave", "CompanyName", "Valrabex Systems Inc.", "DistArchive", "45")
        Assert.Contains("You have been logged out.", admin.PostBack("btnLogout").Text)
        ' After logout the same cookie no longer opens the app pages.
        Assert.Contains("You must log in before you can view this page", admin.Get("app").Text)
    End Sub

    <Fact>
    Public Sub ARightThatIsOffKeepsItsPageAndLinkClosed()
        Dim bl As New BL.JALVIRIOConsoleBL
        ' Unlike the hosting test, no rights are given through updJALVIRIOUserAdmin afterwards.
        bl.updJALVIRIOUser(0, 1, "skinviewer", "Skin Viewer", "skinviewer@valrabex.test", "Viewer1", "", "", "", "", "", "", "", "", "", "", 0)
        Dim viewer As SiteSession = LogIn("skinviewer", "Viewer1").Get("app")
        Assert.EndsWith("/app/index.aspx", viewer.Url.AbsolutePath)
        ' ASP.NET marks a disabled link with the aspNetDisabled class and renders no href for it.
        Assert.Matches("<a id=""[^""]*lnkCompany"" class=""aspNetDisabled"">", viewer.Html)
        Assert.Contains("Bad User!!!", viewer.Get("app/settings/").Text)
        ' Opening the settings address directly also sends the user back to the login page.
        Assert.EndsWith("/login.aspx", viewer.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub AConsoleAdministratorSwitchesTheCompany()
        Using connection As New MySqlConnector.MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO").ConnectionString)
            connection.Open()
            ' NO_AUTO_VALUE_ON_ZERO makes MySQL keep 0 in the auto-increment CID instead of
            ' generating a new one, and INSERT IGNORE lets a rerun pass over the existing row.
            Call New MySqlConnector.MySqlCommand("SET SESSION sql_mode = 'NO_AUTO_VALUE_ON_ZERO'; INSERT IGNORE INTO Company (CID, CompanyName) VALUES (0, 'Valrabex Hosting')", connection).ExecuteNonQuery()
        End Using
        Dim bl As New BL.JALVIRIOConsoleBL
        ' The user is created under company 0, the one inserted above.
        bl.updJALVIRIOUser(0, 0, "skinhost", "Skin Host", "skinhost@valrabex.test", "SkinHost1", "", "", "", "", "", "", "", "", "", "", 0)
        bl.updJALVIRIOUserAdmin(bl.selJALVIRIOUser(0, 0, "skinhost").Tables(0).Rows(0)("UID"), "1")
        Dim host As SiteSession = LogIn("skinhost", "SkinHost1").Get("app")
        Assert.Contains("Skin Host (Valrabex Hosting)", host.Text)
        ' Choosing company 1 from the list must land back on the home page, now named for that
        ' company.
        host.Change("ddlCompanyList", "1")
        Assert.EndsWith("/app/index.aspx", host.Url.AbsolutePath)
        Assert.Contains("Skin Host (Valrabex Systems Inc.)", host.Text)
    End Sub

End Class
