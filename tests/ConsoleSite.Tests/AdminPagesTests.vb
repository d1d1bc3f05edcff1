Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>The administration pages of 006 (~/Admin/), through the site's test instance.</summary>
Public Class AdminPagesTests

    Private Shared Function Admin(ByVal page As String) As SiteSession
        ' Starts from an administrator session and requests the page under Admin/.
        Return SiteSession.Administrator().Get("Admin/" & page)
    End Function

    <Fact>
    Public Sub TheAdminHomeShowsTheLicenseAndCountsAndAnswersItsChartMethods()
        Dim home As SiteSession = Admin("Admin.aspx")
        Assert.Contains("License Information", home.Text)
        Assert.Contains("Your License file is due to expire", home.Text)
        Assert.Matches("Active Users\s+\d+", home.Text)
        ' The page method's result is a JSON string, hence the leading quote before the nested
        ' arrays.
        Assert.StartsWith("""[[", home.PageMethod("Admin.aspx", "GetGsLastTasksRunsResult"))
        Assert.StartsWith("""[[", home.PageMethod("Admin.aspx", "GetGsJobRunCountByDays"))
    End Sub

    <Fact>
    Public Sub CompanySettingsAreSavedAndTheDirectoryAndMailAreTested()
        Dim bl As New BL.JALVIRIOConsoleBL
        Dim stored As DataRow = bl.selJALVIRIOCompany(1).Tables(0).Rows(0)
        ' The company is rewritten with a known private password and the other columns taken from
        ' the stored row, so the page can be checked for neither showing nor losing it.
        bl.updJALVIRIOCompany(1, stored("CompanyName"), stored("DomainName"), 0, False, stored("RFMPRPath"), stored("RFPVTPath"), "PvtSecret9", stored("RFServerFilePath"), "", "", 0, "", 30, 1, stored("TimeZone"), 0, True, True, "", 0, 0)
        Dim company As SiteSession = Admin("Company.aspx")
        ' The stored passwords are neither sent in the page nor lost when it is saved without them.
        Assert.DoesNotContain("PvtSecret9", Encoding.UTF8.GetString(Convert.FromBase64String(RegularExpressions.Regex.Match(company.Html, "id=""__VIEWSTATE"" value=""([^""]*)""").Groups(1).Value)))
        ' The save carries no password fields; the check below shows the stored private password
        ' survives.
        company.Post("btnSave", "DistArchive", "45")
        Assert.Contains("has been saved", company.Text)
        Assert.Equal(45, bl.selJALVIRIOCompany(1).Tables(0).Rows(0)("DistArchive"))
        Assert.Equal("PvtSecret9", bl.selJALVIRIOCompany(1).Tables(0).Rows(0)("RFPVTPass"))
        ' 400 lies outside the 1 to 365 range, so the save is refused with the validation message.
        company.Post("btnSave", "DistArchive", "400")
        Assert.Contains("Disribution Archive Days must be an integer value between 1 and 365.", company.Text)
        ' The directory test reports True for a valid account and False for a wrong password.
        company.Post("btnTestAD", "txtConnectionUserName", "jsmith@valrabex.test", "txtConnectionPassword", "Smith2026")
        Assert.Contains("True", company.Text)
        company.Post("btnTestAD", "txtConnectionUserName", "jsmith@valrabex.test", "txtConnectionPassword", "wrong")
        Assert.Contains("False", company.Text)
        ' The mail test sends to the address in txtEmail and reports that it was sent.
        company.Post("btnSendEmail", "txtEmail", "it@valrabex.test")
        Assert.Contains("Email sent", company.Text)
    End Sub

    <Fact>
    Public Sub AGroupIsCreatedWithItsUsersAndADuplicateNameOffersRestore()
        Dim groups As SiteSession = Admin("Group.aspx")
        ' btnNew clears the form, and user 1 is moved from the non-member list into the group
        ' before saving.
        groups.Post("btnNew").Post("btnJALVIRIOUserMoveRight", "lstNotMyJALVIRIOUser", "1")
        groups.Post("btnSave", "GroupName", "Support", "Description", "Help desk")
        Assert.Contains("Your data for group 'Support' has been saved.", groups.Text)
        ' The groups report confirms that the group was saved with one member.
        Assert.Equal(1, New BL.DataAccess().Reports.GetRfGroupsReport(1).Tables(0).Select("[Group] = 'Support'")(0)("Users"))
        ' A second group with the same name is not saved over the first; the page offers a restore
        ' button instead.
        groups.Post("btnNew").Post("btnSave", "GroupName", "Support", "Description", "again")
        Assert.Contains("btnRestore", groups.Html)
    End Sub

    <Fact>
    Public Sub BulkUsersAreRefusedPastTheLicensesCalCount()
        ' One valid five-field line and one two-field line; the bad line is reported by its first
        ' field and its field count.
        Dim csv As Byte() = Encoding.UTF8.GetBytes("jbulk,Jo Bulk,jbulk@valrabex.test,Pw123456,PC-1" & vbLf & "bad,line" & vbLf)
        Dim page As SiteSession = Admin("BulkUser.aspx").Upload("btnContinue", "UploadFile", "users.csv", csv)
        Assert.Contains("Misformed Line: bad - Expected 5 or 6 Fields | Found 2 Fields", page.Text)
        ' The file is refused as a whole, so even the valid line's user is not created.
        Assert.Contains("This file will exceed your valid number of Client Access Licenses", page.Text)
        Assert.Equal(0, New BL.JALVIRIOConsoleBL().findDupJALVIRIOUser(0, 1, "jbulk", "").Tables(0).Rows.Count)
        ' A client path with forward slashes is cut to the file's name, as one with backslashes is.
        Assert.Contains("The following Errors were found in the file (users.csv)", Admin("BulkUser.aspx").Upload("btnContinue", "UploadFile", "C:/Users/jo/users.csv", csv).Text)
    End Sub

    <Fact>
    Public Sub PurgeRemovesOnlyArchivedData()
        Dim bl As New BL.JALVIRIOConsoleBL
        ' The sixth argument, a date for Old team and empty for Live team, is what marks one group
        ' archived and the other live.
        bl.updJALVIRIOGroup(0, 1, "Old team", "", "", Now.ToString, "", "", "", "")
        bl.updJALVIRIOGroup(0, 1, "Live team", "", "", "", "", "", "", "")
        Dim purge As SiteSession = Admin("Purge.aspx")
        ' Without the agreement box checked, continuing purges nothing.
        purge.Post("btnContinue")
        Assert.Equal(1, bl.findDupJALVIRIOGroup(0, 1, "Old team").Tables(0).Rows.Count)
        purge.Post("btnContinue", "chkAgree", "on")
        Assert.Contains("All previously Archived Data has been succesfully Purged", purge.Text)
        Assert.Equal(0, bl.findDupJALVIRIOGroup(0, 1, "Old team").Tables(0).Rows.Count)
        Assert.Equal(1, bl.findDupJALVIRIOGroup(0, 1, "Live team").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub UserMasterPasswordFilesAreUploaded()
        ' The file body is arbitrary; only the name and the upload message are checked.
        Dim page As SiteSession = Admin("UploadMPR.aspx").Upload("btnContinue", "UploadENC", "valrabex.test-jsmith_1.enp", Encoding.UTF8.GetBytes("ZW5j"))
        Assert.Contains("Your file (valrabex.test-jsmith_1.enp) has been succesfully uploaded.", page.Text)
    End Sub

    <Fact>
    Public Sub ZipArchivesAreUnpackedIntoTheCompanysFolders()
        ' The master password entries are unpacked, and the page reports the upload as both
        ' uploaded and unpacked.
        Dim masterPasswords As SiteSession = Admin("UploadMPR.aspx").Upload("btnContinue", "UploadENC", "recovery.zip", Zip("valrabex.test-a_1.enp", "valrabex.test-b_1.enp"))
        Assert.Contains("Your file (recovery.zip) has been succesfully uploaded and unpacked.", masterPasswords.Text)
        ' The archive holds a key file and one entry in a subfolder (Team/Bank.rfp) alongside the
        ' passcards.
        Dim passcards As SiteSession = Admin("BulkImport.aspx").Upload("btnContinue", "UploadFile", "passcards.zip", Zip("Mail.rfp", "pvt.rfk", "Team/Bank.rfp"))
        ' Unpacked, the passcards are checked against the server master password.
        Assert.Contains("Please enter the Master Password for this file ( Mail.rfp )", passcards.Text)
    End Sub

    ''' <summary>
    ''' Builds a zip in memory in which each entry's content is its own name.
    ''' </summary>
    Private Shared Function Zip(ParamArray names() As String) As Byte()
        Using stream As New MemoryStream
            Using archive As New Compression.ZipArchive(stream, Compression.ZipArchiveMode.Create)
                For Each name As String In names
                    ' Each entry's stream is closed before the next CreateEntry, because Create
                    ' mode allows only one open entry at a time.
                    Using writer As New StreamWriter(archive.CreateEntry(name).Open())
                        writer.Write(name)
                    End Using
                Next
            End Using
            ' Read only after the archive is disposed, since ZipArchive writes its central
            ' directory on dispose; bytes taken earlier would not form a complete zip.
            Return stream.ToArray
        End Using
    End Function

    <Fact>
    Public Sub TheAdminDocumentationPageHostsTheDocumentationControl()
        ' The admin copy of the documentation renders the installation section of the
        ' documentation control.
        Assert.Contains("Management Console Installation:", Admin("Documentation.aspx").Text)
    End Sub

End Class
