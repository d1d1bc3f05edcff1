Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Xunit

''' <summary>The administration pages of 007 (~/Admin/), through the site's test instance.</summary>
Public Class UserAndFilePagesTests

    Private Shared Function Admin(ByVal page As String) As SiteSession
        Return SiteSession.Administrator().Get("Admin/" & page)
    End Function

    <Fact>
    Public Sub UsersAreListedAndOpenedButNotSavedPastTheLicensesCalCount()
        Dim bl As New BL.JALVIRIOConsoleBL
        ' The user is saved through the data layer, so it exists even though the page below
        ' refuses saves.
        bl.updJALVIRIOUser(0, 1, "editme", "Edit Me", "editme@valrabex.test", "EditMe1", "", "", "", "", "", "", "", "", "", "", 0)
        Dim users As SiteSession = Admin("Admin.aspx").Get("Admin/User.aspx")
        ' The license warning is already shown on the user list, before any save is tried.
        Assert.Contains("You have exceeded your valid number of Client Access Licenses", users.Text)
        users.Post("btnFilterList", "FilterList", "editme").PostBack("grdList", "Select$0")
        Assert.Contains("editme@valrabex.test", users.Html)
        users.Post("btnSave", "DisplayName", "Edited Name")
        Assert.DoesNotContain("has been saved", users.Text)
        ' The database row keeps its first display name, so the refused save wrote nothing.
        Assert.Equal("Edit Me", bl.selJALVIRIOUser(0, 1, "editme").Tables(0).Rows(0)("DisplayName"))
    End Sub

    <Fact>
    Public Sub PasscardsAreCheckedAgainstTheServerMasterPasswordAndRated()
        ' Paths are later built as folder & name, which is why the folder ends in a slash.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString) & "/"
        Directory.CreateDirectory(folder)
        Dim bl As New BL.JALVIRIOConsoleBL
        Dim company As DataRow = bl.selJALVIRIOCompany(1).Tables(0).Rows(0)
        ' Sets the company's folders to the temporary one and passes Server1 among its settings; a
        ' passcard hashed from another password is rated WRONG_SERVER_MASTER_PW.
        bl.updJALVIRIOCompany(1, company("CompanyName"), company("DomainName"), 0, False, folder, folder, "", folder, "Server1", "", 0, "", 30, 1, company("TimeZone"), 0, True, True, "", 0, 0)
        WritePasscard(folder & "strong.rfp", "Server1", "login=jane", "password=Str0ngPass")
        WritePasscard(folder & "weak.rfp", "Server1", "user_pass=abc")
        WritePasscard(folder & "other.rfp", "Other1", "password=Str0ngPass")
        For Each name As String In New String() {"strong.rfp", "weak.rfp", "other.rfp"}
            bl.updRFFile(0, 1, folder, name, name, "", "", "", "")
        Next
        Dim page As SiteSession = Admin("ValidatePasscards.aspx").Post("btnValidate")
        ' Text keeps each row on its own line, so [^\n]* ties each rating to its own file name.
        Assert.Matches("strong\.rfp[^\n]*STRONG", page.Text)
        Assert.Matches("weak\.rfp[^\n]*WEAK", page.Text)
        Assert.Matches("other\.rfp[^\n]*WRONG_SERVER_MASTER_PW", page.Text)

        Dim fid As String = bl.findDupRFFile(0, 1, "strong.rfp").Tables(0).Rows(0)("FID").ToString
        ' The passcard list's value is the file's FID, which is found here by its file name.
        Dim builder As SiteSession = Admin("TemplateBuilder.aspx").Post("btnSearch", "ddlUser", "1", "ddlPasscard", fid)
        Assert.Contains("login", builder.Text)
        Assert.Contains("Str0ngPass", builder.Text)
    End Sub

    <Fact>
    Public Sub TheReportMenuOpensForTheAdministrator()
        Assert.Contains("Please Select which report you would like to view", Admin("Report.aspx").Text)
    End Sub

    ''' <summary>
    ''' Writes a [Passcard] section holding the SHA-256 of the UTF-8 master password as uppercase
    ''' hex (BitConverter's dashes removed), then one key=value line per field, each ending in LF.
    ''' </summary>
    Private Shared Sub WritePasscard(ByVal file As String, ByVal masterPassword As String, ParamArray fields() As String)
        Using sha As SHA256 = SHA256.Create()
            Dim hash As String = BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(masterPassword))).Replace("-", "")
            System.IO.File.WriteAllText(file, "[Passcard]" & vbLf & "MasterPassword=" & hash & vbLf & String.Join(vbLf, fields) & vbLf)
        End Using
    End Sub

End Class
