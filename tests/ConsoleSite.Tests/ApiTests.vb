Imports System.Net.Http
Imports System.Text
Imports Xunit

''' <summary>The client API: the pages of ~/API/ and the JALVIRIOToolbox web service.</summary>
Public Class ApiTests

    ''' <summary>
    ''' Company 1 has no valid licence in the test data, so every entry refuses it before any user
    ''' check.
    ''' </summary>
    Private Const Request As String = "<requests><request companyid=""1"" username=""admin"" computername=""PC-1"" Password="""" /></requests>"

    Private Shared Function Post(ByVal path As String, ByVal content As HttpContent) As String
        Using client As New HttpClient
            ' Blocks on the async calls; SITE_URL must end in a slash, since the path is appended
            ' directly.
            Return client.PostAsync(Environment.GetEnvironmentVariable("SITE_URL") & path, content).Result.Content.ReadAsStringAsync().Result
        End Using
    End Function

    <Fact>
    Public Sub EveryEntryRefusesTheCompanyWithoutALicense()
        Const Refused As String = "returnValue=""*** Authentication Failed (Company)"""
        Assert.Contains(Refused, Post("API/get-jobs.aspx", New StringContent(Request)))
        Assert.Contains(Refused, Post("API/new-job-run.aspx", New StringContent(Request)))
        ' The form-encoded asmx call returns its string inside XML, so the body is HTML-decoded
        ' before the text is searched.
        Assert.Contains(Refused.Replace("&", "&amp;"), System.Net.WebUtility.HtmlDecode(
            Post("API/JALVIRIOToolbox.asmx/GSAuthenticate", New FormUrlEncodedContent({New KeyValuePair(Of String, String)("strInput", Request)}))))
        ' The JSON call sends the whole request XML as one JSON string, with its quotes escaped.
        Dim json As String = Post("API/JALVIRIOToolbox.asmx/RFGetFileList", New StringContent("{""strInput"":""" & Request.Replace("""", "\""") & """}", Encoding.UTF8, "application/json"))
        Assert.Contains("*** Authentication Failed (Company)", json)
        ' Input that is not XML fails at parsing, before any authentication.
        Assert.Contains("Invalid Input, Parse Failed", Post("API/update-log.aspx", New StringContent("not xml")))
    End Sub

    ''' <summary>The user checks that lie behind the company's licence check, through the class the API pages create.</summary>
    Private Class BehindTheLicense
        Inherits GalraTroConsole

        ''' <summary>
        ''' Sets only the fields AuthenticateUser reads and loads company 1's row directly, so the
        ''' licence check is passed over.
        ''' </summary>
        Public Sub New(ByVal requestType As String, ByVal userName As String, ByVal password As String)
            strRequestType = requestType
            intCID = 1
            strUserName = userName
            strPassword = password
            drCompany = New BL.DataAccess().JALVIRIOCompany("SELECT", 1).Tables(0).Rows(0)
        End Sub

        Public Function Authenticate() As Boolean
            Return AuthenticateUser()
        End Function
    End Class

    ''' <summary>
    ''' The password is stored encrypted with the shared cipher, in the form the API compares; atid
    ''' sets the authentication type, and a non-empty status is written through updGSStatus.
    ''' </summary>
    Private Shared Function NewUser(ByVal name As String, ByVal atid As Integer, ByVal password As String, ByVal status As String) As Integer
        Dim cipher As New CALRAZO.SharedEncryption
        cipher.keyGenerator()
        cipher.setupCipher()
        Dim bl As New BL.JALVIRIOConsoleBL
        bl.updJALVIRIOUser(0, 1, name, name, name & "@valrabex.test", "Pw1", "", "", cipher.encrypt(password), "", "", "", "", "", "", "", atid)
        Dim uid As Integer = bl.selJALVIRIOUser(0, 1, name).Tables(0).Rows(0)("UID")
        If status <> "" Then bl.updGSStatus(uid, -1, 1, 5, status, False, "")
        Return uid
    End Function

    <Fact>
    Public Sub UsersAuthenticateByTheirAuthenticationTypeAndStatus()
        NewUser("apidb", 1, "Runner1", "")
        ' Type 1 with no status: the right password passes, and a wrong one fails with a User
        ' failure message.
        Assert.True(New BehindTheLicense("GSGetJobList", "apidb", "Runner1").Authenticate())
        Dim wrong As New BehindTheLicense("GSGetJobList", "apidb", "wrong")
        Assert.False(wrong.Authenticate())
        Assert.Contains("*** Authentication Failed (User)", wrong.AuthenticationFailedXML())

        NewUser("apilocked", 3, "Runner1", "*** Invalid Config")
        ' Type 3 with an error status is refused a job list but still allowed a GSAuthenticate
        ' request.
        Assert.False(New BehindTheLicense("GSGetJobList", "apilocked", "Runner1").Authenticate())
        Assert.True(New BehindTheLicense("GSAuthenticate", "apilocked", "Runner1").Authenticate())

        NewUser("apitoken", 4, "Runner1", "")
        ' Type 4 is refused RFGetFileList even with the right password.
        Assert.False(New BehindTheLicense("RFGetFileList", "apitoken", "Runner1").Authenticate())
    End Sub

    <Fact>
    Public Sub AResetUserIsToldSoAndAGuidAloneUpdatesAJobsStatus()
        Dim uid As Integer = NewUser("apireset", 1, "Runner1", "Authentication Reset")
        Dim reset As New BehindTheLicense("GSGetJobList", "apireset", "nope")
        Assert.False(reset.Authenticate())
        ' A user in Authentication Reset status is refused, and the failure XML carries Reset="1".
        Assert.Contains("Reset=""1""", reset.AuthenticationFailedXML())

        Dim guid As String = System.Guid.NewGuid.ToString
        ' The status row ties JID 7 to this GUID; GSUpdateStatus with that JID and GUID passes
        ' with an empty password, and any other GUID is refused.
        Call New BL.JALVIRIOConsoleBL().updGSStatus(uid, 7, 1, 1, guid, False, "")
        Dim statusUpdate As New BehindTheLicense("GSUpdateStatus", "apireset", "")
        statusUpdate.intJID = 7
        statusUpdate.strGUID = guid
        Assert.True(statusUpdate.Authenticate())
        statusUpdate.strGUID = System.Guid.NewGuid.ToString
        Assert.False(statusUpdate.Authenticate())
    End Sub

End Class
