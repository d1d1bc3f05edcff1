Imports System.Data.Common
Imports System.IO
Imports System.Net
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports System.Xml
Imports Microsoft.Practices.EnterpriseLibrary.Data

''' <summary>
''' The console's business rules, over DataAccess and the shared library: licence, login, the
''' reads and writes of each page, the list helpers and the GalraTro client's status.
''' </summary>
Public Class JALVIRIOConsoleBL

    ''' <summary>
    ''' The key ReadLicensePackage passes to the column cipher to decrypt the licence package. A
    ''' licence written under any other key is not read back as its eleven fields, so
    ''' ParseConsoleLicense and RunCompany both return False for it.
    ''' </summary>
    Private Const LicenseKey As String = "LICENSE_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Every page read and write that needs no special handling goes through this one DataAccess
    ''' instance.
    ''' </summary>
    Private da As New DataAccess
    ''' <summary>
    ''' Shared helpers: nz for null-safe text, trace for the debug log, and the column cipher's
    ''' Encrypt and Decrypt.
    ''' </summary>
    Private blC As New JALVIRIOCommon
    ''' <summary>
    ''' The shared library's business layer. It parses the licence package field by field and builds
    ''' user paths.
    ''' </summary>
    Private calrazo As New CALRAZO.BL
    ''' <summary>
    ''' Lives as long as this object. Cookies set by one RFOnlineAPI call, such as a LOGIN's session
    ''' cookie, are sent on later calls from the same instance; a new JALVIRIOConsoleBL starts with
    ''' none.
    ''' </summary>
    Private rfOnlineCookies As New CookieContainer

#Region "Licence"

    ''' <summary>
    ''' Reads JALVIRIOConsoleLicense.xml: one JALVIRIO/Licenses/License node for the product whose
    ''' first child holds the encrypted package " | features | company | domain | serverID |
    ''' DB server | database | CALs | paid till | x1 | x2 | x3 | ". False for a missing, edited or
    ''' unreadable file; every output is set either way.
    ''' </summary>
    Public Function ParseConsoleLicense(ByVal strLicensePath As String, ByVal strProduct As String, ByRef TB As Boolean, ByRef RF As Boolean, ByRef GS As Boolean, ByRef FC As Boolean, ByRef PWAudit As Boolean, ByRef PWChanger As Boolean, ByRef PWSync As Boolean, ByRef SecureLogin As Boolean, ByRef FormFiller As Boolean, ByVal CID As Integer, ByRef CompanyName As String, ByRef Domain As String, ByRef ServerID As String, ByRef DBServer As String, ByRef Database As String, ByRef CALCount As Integer, ByRef PaidTill As Date, ByRef strExtra1 As String, ByRef strExtra2 As String, ByRef boolExtra3 As Boolean, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As Boolean
        ' The outputs are reset before anything is read, so every failure path leaves false, "", 0
        ' or Date.MinValue rather than a previous call's values. CompanyName is not among them, so
        ' on failure it keeps what the caller passed in.
        TB = False : RF = False : GS = False : FC = False : PWAudit = False : PWChanger = False : PWSync = False
        SecureLogin = False : FormFiller = False : Domain = "" : ServerID = "" : DBServer = "" : Database = ""
        CALCount = 0 : PaidTill = Date.MinValue : strExtra1 = "" : strExtra2 = "" : boolExtra3 = False
        Try
            ' Nothing means a missing file, a wrong node count or product, or a company mismatch.
            ' Load and decrypt errors skip this and land in the Catch.
            Dim fields() As String = ReadLicensePackage(strLicensePath, strProduct)
            If fields Is Nothing Then
                blC.trace("  ParseConsoleLicense: no valid license at " & strLicensePath, boolDebug, strDebugLocation)
                Return False
            End If
            ' The spaces on both sides make each Contains match whole words only. For fields(0) =
            ' "Toolbox PWSync", features is " Toolbox PWSync ", so " PWSync " matches, but a test
            ' for " Sync " would not.
            Dim features As String = " " & fields(0) & " "
            TB = features.Contains(" Toolbox ")
            RF = features.Contains(" RoboForm ")
            GS = features.Contains(" GalraTro ")
            FC = features.Contains(" FileCollaboration ")
            PWAudit = features.Contains(" PWAudit ")
            PWChanger = features.Contains(" PWChanger ")
            PWSync = features.Contains(" PWSync ")
            SecureLogin = features.Contains(" SecureLogin ")
            FormFiller = features.Contains(" FormFiller ")
            CompanyName = fields(1)
            Domain = fields(2)
            ServerID = fields(3)
            DBServer = fields(4)
            Database = fields(5)
            ' CInt throws on a non-numeric count. The Catch then returns False, but the outputs
            ' assigned above keep their new values.
            CALCount = CInt(fields(6))
            ' Parsed with the invariant culture, so the paid-till text means the same date
            ' whatever culture the server runs under.
            PaidTill = Date.Parse(fields(7), Globalization.CultureInfo.InvariantCulture)
            strExtra1 = fields(8)
            strExtra2 = fields(9)
            ' CBool reads the "True" or "False" that Boolean.ToString writes in GenerateSignature.
            ' Any other text throws and ends in the Catch.
            boolExtra3 = CBool(fields(10))
            Return True
        Catch ex As Exception
            blC.trace("  ParseConsoleLicense failed: " & ex.Message, boolDebug, strDebugLocation)
            Return False
        End Try
    End Function

    ''' <summary>The package's eleven fields, or Nothing when the file is missing, edited or for another product.</summary>
    Private Function ReadLicensePackage(ByVal strLicensePath As String, ByVal strProduct As String) As String()
        ' A missing file is an ordinary "no licence" result and raises no exception.
        If Not File.Exists(strLicensePath) Then Return Nothing
        Dim xmlDoc As New XmlDocument
        ' With no resolver, loading does not fetch external DTDs or entities that the file names.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(strLicensePath)
        Dim nodes As XmlNodeList = xmlDoc.SelectNodes("JALVIRIO/Licenses/License")
        ' Exactly one License node is accepted; zero or several make the whole file invalid.
        If nodes.Count <> 1 Then Return Nothing
        Dim license As XmlNode = nodes.Item(0)
        ' Both attributes must be present, and the product must equal strProduct exactly, with
        ' case.
        If license.Attributes("product") Is Nothing OrElse license.Attributes("Company") Is Nothing _
            OrElse license.Attributes("product").Value <> strProduct Then Return Nothing
        ' Only the first child's text is decrypted. Anything after it in the License node is
        ' ignored.
        Dim package As String = blC.Decrypt(license.ChildNodes.Item(0).InnerText, LicenseKey)
        ' A VB upper bound of 10 gives eleven slots, indices 0 to 10, one per package field.
        Dim fields(10) As String
        ' intStart and intEnd are set to 0 once and reused across all eleven calls rather than
        ' reset, so getNextString works from what the previous call left in them.
        Dim intStart As Integer = 0
        Dim intEnd As Integer = 0
        For i As Integer = 0 To 10
            fields(i) = calrazo.getNextString(package, intStart, intEnd)
        Next
        ' The company named outside the encrypted package must be the one inside it.
        If fields(1) <> license.Attributes("Company").Value Then Return Nothing
        ' Reached only when the file exists, holds one License node for this product, and the
        ' outer Company attribute equals the package's company exactly.
        Return fields
    End Function

    ''' <summary>The licence-request text that the console sends to Valrabex: this server's values in the package's order.</summary>
    Public Function GenerateSignature(ByVal TB As Boolean, ByVal RF As Boolean, ByVal GS As Boolean, ByVal FC As Boolean, ByVal PWAudit As Boolean, ByVal PWChanger As Boolean, ByVal PWSync As Boolean, ByVal SecureLogin As Boolean, ByVal FormFiller As Boolean, ByVal CompanyName As String, ByVal Domain As String, ByVal ServerID As String, ByVal DBServer As String, ByVal Database As String, ByVal CALCount As String, ByVal PaidTill As String, ByVal strExtra1 As String, ByVal strExtra2 As String, ByVal boolExtra3 As Boolean) As String
        ' Each chosen name carries a trailing space and Trim drops the last one. With only TB and
        ' PWSync set, this gives "Toolbox PWSync", the form that the space-padded tests in
        ' ParseConsoleLicense and RunCompany read.
        Dim features As String = Trim(IIf(TB, "Toolbox ", "") & IIf(RF, "RoboForm ", "") & IIf(GS, "GalraTro ", "") & IIf(FC, "FileCollaboration ", "") _
            & IIf(PWAudit, "PWAudit ", "") & IIf(PWChanger, "PWChanger ", "") & IIf(PWSync, "PWSync ", "") & IIf(SecureLogin, "SecureLogin ", "") _
            & IIf(FormFiller, "FormFiller ", ""))
        ' The empty first and last entries put separators at both ends, and Trim removes only the
        ' outer spaces. For features "Toolbox", the text starts "| Toolbox | " and ends " | False
        ' |".
        Return String.Join(" | ", New String() {"", features, CompanyName, Domain, ServerID, DBServer, Database, CALCount, PaidTill, strExtra1, strExtra2, boolExtra3.ToString, ""}).Trim
    End Function

    ''' <summary>
    ''' A licence update comes from Valrabex as a new file; the console has nothing to rewrite it
    ''' from, so it only records the request.
    ''' </summary>
    Public Sub UpdateLicenseFile(ByVal strLicensePath As String, ByVal strProduct As String, ByVal CompanyName As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        ' Only a trace line is written. The licence file on disk is never touched.
        blC.trace("  UpdateLicenseFile - " & strProduct & " | " & CompanyName & ": no license update is available", boolDebug, strDebugLocation)
    End Sub

    ''' <summary>True when the licence is valid, names this company, holds the product and is paid up.</summary>
    Public Function RunCompany(ByVal strProductCheck As String, ByVal CID As Integer, ByVal CompanyName As String, ByVal strLicensePath As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As Boolean
        ' Any exception, from unreadable XML to an unparsable date, ends as False.
        Try
            ' Always reads the console product's entry. strProductCheck is looked for among that
            ' entry's features, not used as the product name.
            Dim fields() As String = ReadLicensePackage(strLicensePath, "JALVIRIO Enterprise Managed Console")
            If fields Is Nothing Then Return False
            ' The feature test is whole-word, as in ParseConsoleLicense. The company test ignores
            ' case. Paid till compares as a date against Today, so the licence still counts on its
            ' last paid day.
            Return (" " & fields(0) & " ").Contains(" " & strProductCheck & " ") _
                AndAlso String.Equals(fields(1), CompanyName, StringComparison.OrdinalIgnoreCase) _
                AndAlso Date.Parse(fields(7), Globalization.CultureInfo.InvariantCulture) >= Today
        Catch ex As Exception
            blC.trace("  RunCompany failed: " & ex.Message, boolDebug, strDebugLocation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A pass-through to the shared library's parser for callers that hold only this class. The two
    ''' ByRef positions come back as the library leaves them.
    ''' </summary>
    Public Function getNextString(ByVal strString As String, ByRef intInStrStart As Integer, ByRef intInStrEnd As Integer) As String
        Return calrazo.getNextString(strString, intInStrStart, intInStrEnd)
    End Function

#End Region

#Region "Login and session"

    ''' <summary>
    ''' Login is left entirely to DataAccess. The DataSet comes back to the caller as returned.
    ''' </summary>
    Public Function UserLogin(ByVal strEmail As String, ByVal strPassword As String) As DataSet
        Return da.User_Login(strEmail, strPassword)
    End Function

    ''' <summary>Encrypts a console password that is still stored as the clear text that the user typed.</summary>
    Public Sub sEncryptAllPW(ByVal strEmail As String, ByVal strPassword As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        ' "LoginRaw" runs through RunUserProcedure, not DataAccess, so ConsolePassword arrives as
        ' stored. One e-mail can yield several rows, and each is checked.
        Dim users As DataTable = RunUserProcedure("LoginRaw", 0, strEmail, Nothing, Nothing, Nothing).Tables(0)
        For Each user As DataRow In users.Rows
            ' Only a row whose stored password equals the typed text exactly is rewritten. An
            ' empty typed password rewrites nothing, and a DBNull password reads as "" and never
            ' matches a non-empty one.
            If strPassword <> "" And user("ConsolePassword").ToString = strPassword Then
                blC.trace("  sEncryptAllPW - UID: " & user("UID").ToString, boolDebug, strDebugLocation)
                ' The encrypted text goes in as ConsolePassword for that UID, with GSPassword
                ' Nothing and DeviceName "".
                RunUserProcedure("Password", user("UID"), "", blC.Encrypt(strPassword, "ENCRYPTION_KEY_PLACEHOLDER"), Nothing, "")
            End If
        Next
    End Sub

    ''' <summary>spJALVIRIOUser without DataAccess's encryption of every password, for the actions that keep passwords as they are.</summary>
    Private Function RunUserProcedure(ByVal strAction As String, ByVal UID As Integer, ByVal strUserName As String, ByVal strConsolePassword As String, ByVal strGSPassword As String, ByVal strDeviceName As String) As DataSet
        ' Opens the "JALVIRIO" connection straight from configuration, so none of DataAccess's
        ' handling of the password columns applies.
        Dim db As Database = DatabaseFactory.CreateDatabase("JALVIRIO")
        Dim sql As DbCommand = db.GetStoredProcCommand("spJALVIRIOUser")
        ' All six parameters are sent on every call. Callers pass Nothing or "" for the ones their
        ' action does not use.
        db.AddInParameter(sql, "Action", DbType.String, strAction)
        db.AddInParameter(sql, "UID", DbType.Int32, UID)
        db.AddInParameter(sql, "UserName", DbType.String, strUserName)
        db.AddInParameter(sql, "ConsolePassword", DbType.String, strConsolePassword)
        db.AddInParameter(sql, "GSPassword", DbType.String, strGSPassword)
        db.AddInParameter(sql, "DeviceName", DbType.String, strDeviceName)
        Return db.ExecuteDataSet(sql)
    End Function

    ''' <summary>Empties the session but keeps it, so the caller can write the next page's messages into it.</summary>
    Public Sub ClearSession(ByVal session As HttpSessionState)
        ' Clear removes every key but does not abandon the session, so the same session and id
        ' stay for the caller's next writes.
        session.Clear()
    End Sub

#End Region

#Region "Company and dashboard"

    Public Function selJALVIRIOCompany(ByVal CID As Integer) As DataSet
        Return da.JALVIRIOCompany("SELECT", CID)
    End Function

    ''' <summary>Saves the company's settings; EnableADLink, which the settings pages don't show, keeps its value, and so does
    ''' a password left empty, as the pages never send the stored ones back.</summary>
    Public Sub updJALVIRIOCompany(ByVal CID As Integer, ByVal CompanyName As String, ByVal DomainName As String, ByVal RFLicCount As Integer, ByVal RFAllowNoEnc As Boolean, ByVal RFMPRPath As String, ByVal RFPVTPath As String, ByVal RFPVTPass As String, ByVal RFServerFilePath As String, ByVal RFServerMP As String, ByVal RFProcessedDate As String, ByVal GSLicCount As Integer, ByVal DeletedDate As String, ByVal DistArchive As Integer, ByVal ATID As Integer, ByVal TimeZone As String, ByVal OverwriteFiles As Integer, ByVal CheckDeviceName As Boolean, ByVal SendEmail As Boolean, ByVal FCCommand As String, ByVal NumRetry As Integer, ByVal BackupCount As Integer)
        ' The stored row is read first, so values the settings form does not carry can be written
        ' back unchanged.
        Dim current As DataTable = selJALVIRIOCompany(CID).Tables(0)
        ' With no stored row, the flag is saved as False.
        Dim boolEnableADLink As Boolean = current.Rows.Count > 0 AndAlso CBool(current.Rows(0)("EnableADLink"))
        If current.Rows.Count > 0 Then
            ' nz returns the stored value when the passed one is Nothing, DBNull or "". Saving
            ' with an empty password box therefore keeps the old password.
            RFPVTPass = blC.nz(RFPVTPass, current.Rows(0)("RFPVTPass"))
            RFServerMP = blC.nz(RFServerMP, current.Rows(0)("RFServerMP"))
        End If
        ' Math.Abs maps a VB True converted to Integer, which is -1, to 1, and leaves 0 and 1 as
        ' they are. A Nothing RFProcessedDate is sent as "".
        da.JALVIRIOCompany("UPDATE", CID, CompanyName, DomainName, RFLicCount, RFAllowNoEnc, RFMPRPath, RFPVTPath, RFPVTPass, RFServerFilePath, RFServerMP, blC.nz(RFProcessedDate, ""), GSLicCount, DeletedDate, DistArchive, ATID, TimeZone, Math.Abs(OverwriteFiles), CheckDeviceName, SendEmail, FCCommand, NumRetry, BackupCount, boolEnableADLink)
    End Sub

    ''' <summary>"Verified" when the file (a name or wildcard) is in the folder, the folder exists or the password is set.</summary>
    Public Function VerifyInfo(ByVal strKind As String, ByVal strValue As String, ByVal strFileName As String) As String
        Dim boolOK As Boolean = False
        strValue = blC.nz(strValue, "")
        Try
            Select Case strKind
                Case "File"
                    ' strFileName is a search pattern for GetFiles. "*.dat" verifies when any file
                    ' with that extension is in the folder, and a plain name verifies only that
                    ' file.
                    boolOK = strValue <> "" AndAlso Directory.Exists(strValue) AndAlso Directory.GetFiles(strValue, strFileName).Length > 0
                Case "Directory"
                    boolOK = strValue <> "" AndAlso Directory.Exists(strValue)
                Case "Password"
                    boolOK = strValue <> ""
            End Select
        Catch ex As Exception
            boolOK = False
        End Try
        ' A kind other than the three above leaves boolOK False, so it always reports NOT
        ' VERIFIED.
        Return IIf(boolOK, "Verified", "*** NOT VERIFIED")
    End Function

    Public Function selJALVIRIOConsoleSummary(ByVal CID As Integer, ByVal RF As Boolean, ByVal GS As Boolean) As DataSet
        Return da.JALVIRIOConsole("Summary", CID, RF, GS)
    End Function

    Public Function selJALVIRIOConsoleAuth(ByVal CID As Integer, ByVal RF As Boolean, ByVal GS As Boolean) As DataSet
        Return da.JALVIRIOConsole("Auth", CID, RF, GS)
    End Function

#End Region

#Region "Users"

    ''' <summary>
    ''' getSortableData calls this with UID 0 and an empty name for the company's user grid.
    ''' </summary>
    Public Function selJALVIRIOUser(ByVal UID As Integer, ByVal CID As Integer, ByVal strUserName As String) As DataSet
        Return da.JALVIRIOUser("SELECT", UID, CID, strUserName)
    End Function

    Public Function selJALVIRIOUser_Archived(ByVal UID As Integer, ByVal CID As Integer) As DataSet
        Return da.JALVIRIOUser("SELECT_Archived", UID, CID)
    End Function

    Public Function selJALVIRIOUser_Report(ByVal UID As Integer, ByVal CID As Integer) As DataSet
        Return da.JALVIRIOUser_Report("SELECT", UID, CID)
    End Function

    Public Function selJALVIRIOUser_History(ByVal UID As Integer, ByVal CID As Integer) As DataSet
        Return da.JALVIRIOUser("History", UID, CID)
    End Function

    ''' <summary>Another user with this name in the company, or this e-mail anywhere; passwords decrypted.</summary>
    Public Function findDupJALVIRIOUser(ByVal UID As Integer, ByVal CID As Integer, ByVal strUserName As String, ByVal strEmail As String) As DataSet
        ' The positional gap skips the display-name slot, so strEmail reaches DataAccess as the
        ' Email parameter.
        Dim ds As DataSet = da.JALVIRIOUser("FindDup", UID, CID, strUserName, , strEmail)
        For Each row As DataRow In ds.Tables(0).Rows
            ' RFMasterPassword is decrypted in the returned rows only, so callers see clear text.
            ' The database keeps the encrypted value.
            row("RFMasterPassword") = blC.Decrypt(row("RFMasterPassword").ToString, "ENCRYPTION_KEY_PLACEHOLDER")
        Next
        Return ds
    End Function

    ''' <summary>Adds the user when UID is 0, else saves it.</summary>
    Public Sub updJALVIRIOUser(ByVal UID As Integer, ByVal CID As Integer, ByVal UserName As String, ByVal DisplayName As String, ByVal Email As String, ByVal ConsolePassword As String, ByVal RFDataPath As String, ByVal RFMasterPassword As String, ByVal GSPassword As String, ByVal LastConnectDate As String, ByVal DeletedDate As String, ByVal GIDs As String, ByVal FIDs As String, ByVal JIDs As String, ByVal FCIDs As String, ByVal DeviceName As String, ByVal ATID As Integer)
        ' The action is chosen by UID alone: 0 inserts, anything else updates that user.
        ' DeviceName and ATID are named because the positional list stops at FCIDs.
        da.JALVIRIOUser(IIf(UID = 0, "INSERT", "UPDATE"), UID, CID, UserName, DisplayName, Email, ConsolePassword, RFDataPath, RFMasterPassword, GSPassword, LastConnectDate, DeletedDate, GIDs, FIDs, JIDs, FCIDs, DeviceName:=DeviceName, ATID:=ATID)
    End Sub

    ''' <summary>Sets the user's console rights to the comma list of right ids.</summary>
    Public Sub updJALVIRIOUserAdmin(ByVal UID As Integer, ByVal strRightIDs As String)
        ' Only UID and GIDs are given. The right ids travel in the GIDs parameter.
        da.JALVIRIOUser("UserAdmin", UID, GIDs:=strRightIDs)
    End Sub

    Public Function genUserPath(ByVal CID As Integer, ByVal strUserName As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        ' The trace is written before the shared library builds the path, so it appears even when
        ' the build fails.
        blC.trace("  genUserPath - CID: " & CID & " | UserName: " & strUserName, boolDebug, strDebugLocation)
        Return calrazo.genUserPath(CID, strUserName)
    End Function

    ''' <summary>The name of the user whose GalraTro client runs on the device, or "" when none does.</summary>
    Public Function getUserFromDevice(ByVal CID As Integer, ByVal strDeviceName As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        ' Only CID and the device name are sent; UID is left at DataAccess's default.
        Dim users As DataTable = da.JALVIRIOUser("Device", , CID, DeviceName:=strDeviceName).Tables(0)
        blC.trace("  getUserFromDevice - " & strDeviceName & ": " & users.Rows.Count & " user(s)", boolDebug, strDebugLocation)
        ' Exactly one matching user is required. No match and several matches both give "".
        Return IIf(users.Rows.Count = 1, users.Rows(0)("UserName").ToString, "")
    End Function

    ''' <summary>
    ''' Gives a new GalraTro client a password and binds it to its device. The password comes back
    ''' encrypted with the shared cipher; with sendEmail the user gets a mail to confirm the device.
    ''' </summary>
    Public Function newUserSetup(ByVal strUID As String, ByVal CID As Integer, ByVal strDeviceName As String, ByVal boolSendEmail As Boolean, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        Try
            ' "N" formats the GUID as 32 hex digits with no hyphens, and the first twelve become
            ' the password. Only its shared-cipher form is stored, mailed and returned.
            Dim strPassword As String = SharedCipher().encrypt(Guid.NewGuid.ToString("N").Substring(0, 12))
            ' Written through RunUserProcedure, so the shared-cipher text is stored as GSPassword
            ' as it is. ConsolePassword is passed as Nothing.
            RunUserProcedure("Password", CInt(strUID), "", Nothing, strPassword, strDeviceName)
            ' accountCreated goes in the JID position with JSID 4, the same pair that ConfirmUser
            ' records.
            updGSStatus(strUID, JALVIRIOConstants.AccountStatus.accountCreated, CID, 4, "newUserSetup - " & strDeviceName, boolDebug, strDebugLocation)
            If boolSendEmail Then
                ' A UID with no user row throws here and ends in the Catch. By then the password
                ' and status have already been written.
                Dim user As DataRow = selJALVIRIOUser(CInt(strUID), CID, "").Tables(0).Rows(0)
                ' SendMailMessage reports a failed send in strErr instead of throwing. A mail that
                ' does not go still leaves the result as Started.
                Dim strErr As Object = ""
                ' The key is escaped with EscapeDataString, so any '+', '/' or '=' in the
                ' encrypted text survives in the query string.
                blC.SendMailMessage(user("Email").ToString, "", "", "GalraTro device confirmation",
                    "Your GalraTro client on " & strDeviceName & " asks to be confirmed. Open ConfirmUser.aspx?UID=" & strUID & "&CID=" & CID & "&Key=" & Uri.EscapeDataString(strPassword) & " on the console to confirm it.",
                    strErr, "String", boolDebug, strDebugLocation)
            End If
            ' The reply carries the stored, encrypted password, the same text that appears in the
            ' mailed link.
            Return "newUserSetup Started - Password: " & strPassword
        Catch ex As Exception
            blC.trace("  newUserSetup failed: " & ex.Message, boolDebug, strDebugLocation)
            Return "newUserSetup Failed"
        End Try
    End Function

    ''' <summary>Confirms the device when the password is the user's GalraTro password, encrypted or not.</summary>
    Public Function ConfirmUser(ByVal strUID As String, ByVal CID As Integer, ByVal strUserName As String, ByVal strPassword As String, ByVal strExtra As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        Dim users As DataTable = selJALVIRIOUser(CInt(strUID), CID, "").Tables(0)
        ' Exactly one row is required, and the user name must match exactly, case included.
        If users.Rows.Count <> 1 OrElse users.Rows(0)("UserName").ToString <> strUserName Then Return "ConfirmUser Failed"
        Dim strStored As String = users.Rows(0)("GSPassword").ToString
        ' Either the stored encrypted text from the link or its decryption is accepted. An empty
        ' stored password always fails. Or and And do not short-circuit, so decrypt runs on every
        ' call.
        If strStored = "" Or (strPassword <> strStored And strPassword <> SharedCipher().decrypt(strStored)) Then Return "ConfirmUser Failed"
        ' Confirmation records the same accountCreated and JSID 4 pair as setup, with "Confirmed"
        ' as the text.
        updGSStatus(strUID, JALVIRIOConstants.AccountStatus.accountCreated, CID, 4, "Confirmed", boolDebug, strDebugLocation)
        Return "ConfirmUser Complete"
    End Function

    ''' <summary>The cipher shared with the GalraTro client, ready for use.</summary>
    Private Function SharedCipher() As CALRAZO.SharedEncryption
        ' Each call builds a new instance and runs keyGenerator and then setupCipher on it before
        ' handing it out.
        Dim cipher As New CALRAZO.SharedEncryption
        cipher.keyGenerator()
        cipher.setupCipher()
        Return cipher
    End Function

    ''' <summary>
    ''' Calls the RoboForm online account service (ADD, LOGIN, DELETE, CHANGE PASSWORD, LOGOUT); the
    ''' LOGIN's session cookie stays on this object for the calls after it.
    ''' </summary>
    Public Sub RFOnlineAPI(ByVal strAction As String, ByVal strAPIUrl As String, ByVal strUser As String, ByVal strPassword As String, ByVal strEmail As String, ByVal strDisplayName As String, ByVal strCurrentPassword As String)
        ' The result is used as an HttpWebRequest, so strAPIUrl must be an http or https address.
        Dim request As HttpWebRequest = WebRequest.Create(strAPIUrl)
        request.Method = "POST"
        ' Sharing the container stores the cookies from each response and sends them on the next
        ' call.
        request.CookieContainer = rfOnlineCookies
        request.ContentType = "application/x-www-form-urlencoded"
        ' All six fields are form-encoded and sent even when empty. A user "a b" goes out as
        ' "a%20b".
        Dim body As String = "action=" & Uri.EscapeDataString(strAction) & "&user=" & Uri.EscapeDataString(strUser) & "&password=" & Uri.EscapeDataString(strPassword) _
            & "&email=" & Uri.EscapeDataString(strEmail) & "&name=" & Uri.EscapeDataString(strDisplayName) & "&current=" & Uri.EscapeDataString(strCurrentPassword)
        ' Disposing the writer closes the request stream, which has to happen before GetResponse
        ' sends the request.
        Using writer As New StreamWriter(request.GetRequestStream)
            writer.Write(body)
        End Using
        ' The response body is never read. Only a failure status, which GetResponse raises as a
        ' WebException, reaches the caller.
        request.GetResponse().Close()
    End Sub

#End Region

#Region "Groups"

    Public Function selJALVIRIOGroup(ByVal GID As Integer, ByVal CID As Integer, ByVal strGroupName As String) As DataSet
        Return da.JALVIRIOGroup("SELECT", GID, CID, strGroupName)
    End Function

    Public Function selJALVIRIOGroup_Archived(ByVal GID As Integer, ByVal CID As Integer, ByVal strGroupName As String) As DataSet
        Return da.JALVIRIOGroup("SELECT_Archived", GID, CID, strGroupName)
    End Function

    Public Function findDupJALVIRIOGroup(ByVal GID As Integer, ByVal CID As Integer, ByVal strGroupName As String) As DataSet
        Return da.JALVIRIOGroup("FindDup", GID, CID, strGroupName)
    End Function

    ''' <summary>Adds the group when GID is 0, else saves it; the lists are comma lists of ids.</summary>
    Public Sub updJALVIRIOGroup(ByVal GID As Integer, ByVal CID As Integer, ByVal GroupName As String, ByVal Description As String, ByVal UID As String, ByVal DeletedDate As String, ByVal FIDs As String, ByVal JIDs As String, ByVal FCIDs As String, ByVal UIDs As String)
        ' GID 0 inserts and any other value updates. UID and UIDs are passed as the text the page
        ' holds.
        da.JALVIRIOGroup(IIf(GID = 0, "INSERT", "UPDATE"), GID, CID, GroupName, Description, UID, DeletedDate, FIDs, JIDs, FCIDs, UIDs)
    End Sub

    ''' <summary>The company's groups for a job's check list (TextField, ValueField, Selected).</summary>
    Public Function getGroupsData(ByVal CID As Integer, ByVal JID As Integer) As DataSet
        ' The single job id travels as text in the JIDs parameter, with GID 0.
        Return da.JALVIRIOGroup("JobGroups", 0, CID, JIDs:=JID.ToString)
    End Function

#End Region

#Region "RoboForm files"

    Public Function selRFFile(ByVal FID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        Return da.RFFile("SELECT", FID, CID)
    End Function

    Public Function selRFFile_Archived(ByVal FID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        Return da.RFFile("SELECT_Archived", FID, CID)
    End Function

    Public Function selRFFile_History(ByVal FID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        ' History comes from the reports layer, not from an RFFile action.
        Return da.Reports.GetRfFileHistoryReport(FID, CID)
    End Function

    Public Function findDupRFFile(ByVal FID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        ' Looks up by name: the positional gap leaves the path slot empty, so strFileName arrives
        ' as the file name.
        Return da.RFFile("FindDup", FID, CID, , strFileName)
    End Function

    ''' <summary>
    ''' Opens the passcard with the password, or with the company's server master password when
    ''' the password is empty. On failure the validator gets the text that the pages look for.
    ''' </summary>
    Public Function ValidateFile(ByVal CID As Integer, ByVal validator As CustomValidator, ByVal strDirectory As String, ByVal strFileName As String, ByRef strPassword As String) As Boolean
        ' The argument is evaluated before nz runs, so the company row is read even when a
        ' password was given. A company with no row throws here instead of failing validation.
        Dim strTry As String = blC.nz(strPassword, selJALVIRIOCompany(CID).Tables(0).Rows(0)("RFServerMP").ToString)
        Try
            Dim passcard As New ROBOFORMLib.RfPasscard
            ' updateFolderName adds the separator, so "C:\a" and "C:\a\" open the same file.
            passcard.LoadFromFile(blC.updateFolderName(strDirectory) & strFileName, strTry)
            Return True
        Catch ex As Runtime.InteropServices.COMException
            validator.ErrorMessage = "Can not open file '" & strDirectory & strFileName & "' Reason: The system cannot find the file specified or invalid Server Master Password."
            ' Marking the validator invalid makes the page's validation fail for this postback, so
            ' the page shows ErrorMessage.
            validator.IsValid = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the passcard from one folder to another under a new master password. boolMove
    ''' deletes the source when the folders differ, boolKeepDate gives the copy the file date, and
    ''' without boolOverwrite an existing copy in another folder is left alone.
    ''' </summary>
    Public Sub transferFile(ByVal strSourceDirectory As String, ByVal strTargetDirectory As String, ByVal strFileName As String, ByVal fileDate As Object, ByVal strOldPassword As String, ByVal strNewPassword As String, ByVal boolMove As Boolean, ByVal boolKeepDate As Boolean, ByVal boolOverwrite As Boolean, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        ' Both paths are built the same way, so a folder given with or without a closing separator
        ' yields one name.
        Dim strSource As String = blC.updateFolderName(strSourceDirectory) & strFileName
        Dim strTarget As String = blC.updateFolderName(strTargetDirectory) & strFileName
        ' Slashes are unified and both paths made full before the comparison. "C:\a\f.x" and
        ' "C:/a/f.x" count as one file, but the = comparison keeps case.
        Dim boolSameFile As Boolean = Path.GetFullPath(strSource.Replace("\", "/")) = Path.GetFullPath(strTarget.Replace("\", "/"))
        ' An existing target is kept only without boolOverwrite and when it is a different file. A
        ' same-file transfer always goes ahead and re-saves the passcard in place under the new
        ' password.
        If File.Exists(strTarget) And Not boolOverwrite And Not boolSameFile Then
            blC.trace("  transferFile - " & strTarget & " exists and is kept", boolDebug, strDebugLocation)
            Return
        End If
        Dim passcard As New ROBOFORMLib.RfPasscard
        ' The passcard is loaded under the old password and saved under the new one. This
        ' re-encrypts it rather than copying bytes.
        passcard.LoadFromFile(strSource, strOldPassword)
        passcard.SaveToFile(strTarget, strNewPassword)
        ' Saving gives the target a fresh write time, so the given date is put back only when
        ' asked and when fileDate reads as a date.
        If boolKeepDate And IsDate(fileDate) Then File.SetLastWriteTime(strTarget, CDate(fileDate))
        ' Runs only after the save succeeded, since an exception above skips it. It never runs for
        ' the same file, which would delete the only copy.
        If boolMove And Not boolSameFile Then File.Delete(strSource)
        blC.trace("  transferFile - " & strSource & " to " & strTarget, boolDebug, strDebugLocation)
    End Sub

    Public Sub updRFFile(ByVal FID As Integer, ByVal CID As Integer, ByVal FilePath As String, ByVal FileName As String, ByVal Description As String, ByVal LatestFileDate As String, ByVal IssueDate As String, ByVal RevokeDate As String, ByVal GIDs As String)
        ' FID 0 inserts and any other value updates. GIDs is the comma list of group ids.
        da.RFFile(IIf(FID = 0, "INSERT", "UPDATE"), FID, CID, FilePath, FileName, Description, LatestFileDate, IssueDate, RevokeDate, GIDs)
    End Sub

#End Region

#Region "File collaboration"

    Public Function selFCFile(ByVal FCID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        Return da.FCFile("SELECT", FCID, CID)
    End Function

    Public Function selFCFileType(ByVal FTID As Integer, ByVal FCID As Integer, ByVal strFileType As String, ByVal strExtension As String, ByVal intUnused As Integer) As DataSet
        ' DataAccess takes FCID after the type and extension, and the last parameter here is not
        ' passed on.
        Return da.FCFileType("SELECT", FTID, strFileType, strExtension, FCID)
    End Function

    Public Function findDupFCFile(ByVal FCID As Integer, ByVal CID As Integer, ByVal strFileName As String) As DataSet
        ' Looks up by name: the gap leaves the path slot empty, so strFileName reaches DataAccess
        ' as the file name.
        Return da.FCFile("FindDup", FCID, CID, , strFileName)
    End Function

    Public Sub updFCFile(ByVal FCID As Integer, ByVal CID As Integer, ByVal FilePath As String, ByVal FileName As String, ByVal Description As String, ByVal LatestFileDate As String, ByVal FTID As Integer, ByVal DefaultFile As String, ByVal DataType As Integer, ByVal DeletedDate As String, ByVal GIDs As String)
        ' FCID 0 inserts and any other value updates.
        da.FCFile(IIf(FCID = 0, "INSERT", "UPDATE"), FCID, CID, FilePath, FileName, Description, LatestFileDate, FTID, DefaultFile, DataType, DeletedDate, GIDs)
    End Sub

#End Region

#Region "GalraTro jobs and status"

    Public Function selGSJob(ByVal JID As Integer, ByVal CID As Integer, ByVal strJobName As String) As DataSet
        Return da.GSJob("SELECT", JID, CID)
    End Function

    Public Function selGSJob_Archived(ByVal JID As Integer, ByVal CID As Integer, ByVal strJobName As String) As DataSet
        Return da.GSJob("SELECT_Archived", JID, CID)
    End Function

    Public Function findDupGSJob(ByVal JID As Integer, ByVal CID As Integer, ByVal strJobName As String) As DataSet
        Return da.GSJob("FindDup", JID, CID, strJobName)
    End Function

    Public Function GSJob_Details(ByVal CID As Integer) As DataSet
        ' JID 0 with the "Details" action asks for the company's jobs as a whole.
        Return da.GSJob("Details", 0, CID)
    End Function

    Public Sub updGSJob(ByVal JID As Integer, ByVal CID As Integer, ByVal JobName As String, ByVal Description As String, ByVal NumRuns As Integer, ByVal FirstTime As String, ByVal Freq As Integer, ByVal JTID As Integer, ByVal Command As String, ByVal DeletedDate As String, ByVal NumRetry As Integer, ByVal Filter As String, ByVal GIDs As String)
        ' JID 0 inserts and any other value updates. The whole job definition is sent either way.
        da.GSJob(IIf(JID = 0, "INSERT", "UPDATE"), JID, CID, JobName, Description, NumRuns, FirstTime, Freq, JTID, Command, DeletedDate, NumRetry, Filter, GIDs)
    End Sub

    ''' <summary>Records a status of the user's GalraTro client; the text comes back for the caller's reply.</summary>
    Public Function updGSStatus(ByVal strUID As String, ByVal JID As Integer, ByVal CID As Integer, ByVal JSID As Integer, ByVal strValue As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        ' The trace is written before the insert, so a failed insert still leaves the attempted
        ' status in the log.
        blC.trace("  updGSStatus - UID: " & strUID & " | JID: " & JID & " | JSID: " & JSID & " | " & strValue, boolDebug, strDebugLocation)
        ' Each call inserts a new distribution row rather than updating one. strUID must be
        ' numeric, or CInt throws.
        da.GSDistribution("INSERT", CID, CInt(strUID), JID, , JSID, strValue)
        Return strValue
    End Function

    ''' <summary>Records a run's parsed log as the user's status for the job.</summary>
    Public Function updGSStatus_ParsedLog(ByVal strUID As String, ByVal JID As Integer, ByVal CID As Integer, ByVal JSID As Integer, ByVal strDistributionValue As String, ByVal strJobName As String, ByVal strProgFilesPath As String, ByVal strCommand As String, ByVal strLeftFolder As String, ByVal strRightFolder As String, ByVal strExitCode As String, ByVal strDeviceName As String, ByVal strStandardError As String, ByVal intLeftFiles As Integer, ByVal intLeftFolders As Integer, ByVal strLeftFreeSpace As String, ByVal intRightFiles As Integer, ByVal intRightFolders As Integer, ByVal strRightFreeSpace As String, ByVal intNumChanges As Integer, ByVal intNumConflicts As Integer, ByVal intNumErrors As Integer, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        blC.trace("  updGSStatus_ParsedLog - UID: " & strUID & " | JID: " & JID & " | " & strDistributionValue, boolDebug, strDebugLocation)
        ' The empty positional slots leave the job's own settings unset. Only the job name and
        ' command go with the log's values, from the user id to the error count.
        da.GSJob("ParsedLog", JID, CID, strJobName, , , , , , strCommand, , , , CInt(strUID), JSID, strDistributionValue, strProgFilesPath, strLeftFolder, strRightFolder, strExitCode, strDeviceName, strStandardError, intLeftFiles, intLeftFolders, strLeftFreeSpace, intRightFiles, intRightFolders, strRightFreeSpace, intNumChanges, intNumConflicts, intNumErrors)
        Return strDistributionValue
    End Function

    ''' <summary>True when this GUID was handed to this user with this job.</summary>
    Public Function findGSDistGUID(ByVal CID As Integer, ByVal strUID As String, ByVal JID As Integer, ByVal strGUID As String) As Boolean
        ' AndAlso skips the database for an empty GUID, which always gives False. The lookup sends
        ' 1 in the JSID position.
        Return strGUID <> "" AndAlso da.GSDistribution("FindGUID", CID, CInt(strUID), JID, , 1, strGUID).Tables(0).Rows.Count > 0
    End Function

#End Region

#Region "Reports"

    Public Function selJALVIRIOReport(ByVal CID As Integer, ByVal ReportID As Integer, ByVal strAction As String, ByVal strReportList As String, ByVal strStartDate As String, ByVal strEndDate As String, ByVal UID As Integer) As DataSet
        ' Nothing dates are sent as "", so an open range reaches the procedure as empty text.
        Return da.JALVIRIOReport(CID, strAction, ReportID, strReportList, blC.nz(strStartDate, ""), blC.nz(strEndDate, ""), UID)
    End Function

#End Region

#Region "List helpers"

    ''' <summary>Fills a list control from spJALVIRIOList; the item that id chooses, or that id owns, is selected.</summary>
    Public Sub loadChildObject(ByVal CID As Integer, ByVal ctl As ListControl, ByVal strKind As String, ByVal ID As Integer, ByVal strFilter As String)
        ' Calls the procedure directly with the same configured connection name as DataAccess.
        Dim db As Database = DatabaseFactory.CreateDatabase("JALVIRIO")
        Dim sql As DbCommand = db.GetStoredProcCommand("spJALVIRIOList")
        db.AddInParameter(sql, "Kind", DbType.String, strKind)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "ID", DbType.Int32, ID)
        ' A Nothing or empty filter is sent as "%".
        db.AddInParameter(sql, "Filter", DbType.String, blC.nz(strFilter, "%"))
        ' Clearing first means a reload replaces the items instead of appending to them.
        ctl.Items.Clear()
        ctl.ClearSelection()
        For Each row As DataRow In db.ExecuteDataSet(sql).Tables(0).Rows
            Dim item As New ListItem(row("TextField").ToString, row("ValueField").ToString)
            ' Checkbox lists and list boxes take every flagged row. Other list controls select
            ' only the first flagged row, because later rows find an item already selected. Rows
            ' flagged True, False, True in a drop-down leave only the first selected.
            item.Selected = row("Selected").ToString = "True" And (TypeOf ctl Is CheckBoxList Or TypeOf ctl Is ListBox Or Not ctl.Items.Cast(Of ListItem).Any(Function(i) i.Selected))
            ctl.Items.Add(item)
        Next
    End Sub

    ''' <summary>loadChildObject under the name that the C# pages call.</summary>
    Public Sub loadChildDDL(ByVal CID As Integer, ByRef ddl As DropDownList, ByVal strKind As String, ByVal ID As Integer, ByVal strFilter As String)
        ' Delegates unchanged. ByRef does not change which control is filled.
        loadChildObject(CID, ddl, strKind, ID, strFilter)
    End Sub

    ''' <summary>The values as a comma list: every item with allItems, else the selected ones; "" when there are none.</summary>
    Public Function getSelectedValues(ByVal ctl As ListControl, ByVal allItems As Boolean) As String
        Dim values As New List(Of String)
        For Each item As ListItem In ctl.Items
            If allItems Or item.Selected Then values.Add(item.Value)
        Next
        ' Join of an empty list gives "". Selected values 3 and 7 give "3,7".
        Return String.Join(",", values)
    End Function

    Public Sub moveSelectedValues(ByVal fromList As ListControl, ByVal toList As ListControl)
        ' ToList takes the selected items before any removal, since removing from Items while
        ' enumerating it would fail.
        For Each item As ListItem In fromList.Items.Cast(Of ListItem).Where(Function(i) i.Selected).ToList
            fromList.Items.Remove(item)
            ' Deselected before the add, so the target does not end up with several selected items
            ' from the move.
            item.Selected = False
            ' Moved items go after the target's existing ones, in their source order.
            toList.Items.Add(item)
        Next
    End Sub

    ''' <summary>Removes from target the items that reference already holds.</summary>
    Public Sub DeDupList(ByVal target As ListControl, ByVal reference As ListControl)
        ' FindByValue returns the first match only. If target holds a value twice, one copy stays.
        For Each item As ListItem In reference.Items
            Dim dup As ListItem = target.Items.FindByValue(item.Value)
            If dup IsNot Nothing Then target.Items.Remove(dup)
        Next
    End Sub

    ''' <summary>
    ''' A page's grid rows as a DataView, ID first, sorted by sortExpr in sortDir and filtered by
    ''' name (a LIKE pattern); for the history kinds the file's ID comes as strFilter, as the pages hand it over.
    ''' </summary>
    Public Function getSortableData(ByVal CID As Integer, ByVal strKind As String, ByVal strSortExpression As String, ByVal strSortDirection As String, ByVal id1 As Integer, ByVal id2 As Integer, ByVal strFilter As String) As DataView
        Dim table As DataTable
        Dim strNameColumn As String = ""
        Select Case strKind
            Case "User"
                table = selJALVIRIOUser(0, CID, "").Tables(0) : strNameColumn = "UserName"
            Case "Group"
                table = selJALVIRIOGroup(0, CID, "").Tables(0) : strNameColumn = "GroupName"
            Case "RFFile"
                table = selRFFile(0, CID, "").Tables(0) : strNameColumn = "FileName"
            Case "FCFile"
                table = selFCFile(0, CID, "").Tables(0) : strNameColumn = "FileName"
            Case "GSJob"
                table = selGSJob(0, CID, "").Tables(0) : strNameColumn = "JobName"
            Case "RFFile_History"
                ' History kinds take the file id from strFilter, and CInt throws for non-numeric
                ' text. No name column is set, so no name filter applies.
                table = da.Reports.GetRfFileHistoryReport(CInt(strFilter), CID).Tables(0)
            Case "FCFile_History"
                table = da.FCFile("History", CInt(strFilter), CID).Tables(0)
            Case "TemplateBuilder"
                ' For the template builder, id1 is the user and id2 the passcard file.
                table = PasscardFields(CID, id1, id2)
            Case Else
                ' Any other kind lists the RF file that id2 selects, again with no name filter.
                table = selRFFile(id2, CID, "").Tables(0)
        End Select
        Dim view As New DataView(table)
        If strNameColumn <> "" And blC.nz(strFilter, "%") <> "%" Then
            ' Quotes are doubled and "[" is wrapped as "[[]" so they match literally, and "%"
            ' becomes "*", both wildcards in DataView LIKE. The filter O'Br% becomes "[UserName]
            ' LIKE 'O''Br*'".
            view.RowFilter = "[" & strNameColumn & "] LIKE '" & strFilter.Replace("'", "''").Replace("[", "[[]").Replace("%", "*") & "'"
        End If
        ' A sort column the table lacks is ignored, so the view keeps the table's order instead of
        ' throwing.
        If blC.nz(strSortExpression, "") <> "" AndAlso table.Columns.Contains(strSortExpression) Then
            ' Only "desc", in any case, sorts descending. Anything else, empty included, sorts
            ' ascending.
            view.Sort = "[" & strSortExpression & "] " & IIf(UCase(strSortDirection) = "DESC", "DESC", "ASC")
        End If
        Return view
    End Function

    ''' <summary>The fields of the passcard (an RF file) that the template builder edits for the user, opened with the server master password.</summary>
    Private Function PasscardFields(ByVal CID As Integer, ByVal UID As Integer, ByVal FID As Integer) As DataTable
        ' The four columns exist even when no file is found, so the grid can bind an empty table.
        Dim table As New DataTable("TemplateBuilder")
        table.Columns.Add("UID", GetType(Integer))
        table.Columns.Add("PID", GetType(Integer))
        table.Columns.Add("FieldName", GetType(String))
        table.Columns.Add("FieldValue", GetType(String))
        Dim files As DataTable = selRFFile(FID, CID, "").Tables(0)
        ' FID 0 or an unknown file returns the empty table without opening any passcard.
        If FID = 0 Or files.Rows.Count = 0 Then Return table
        Dim company As DataRow = selJALVIRIOCompany(CID).Tables(0).Rows(0)
        Dim passcard As New ROBOFORMLib.RfPasscard
        ' The passcard is opened from the company's server folder with its server master password,
        ' whatever folder the file row names.
        passcard.LoadFromFile(blC.updateFolderName(company("RFServerFilePath").ToString) & files.Rows(0)("FileName").ToString, company("RFServerMP").ToString)
        For Each field As ROBOFORMLib.RfPasscardField In passcard.Fields
            ' One row per passcard field, each stamped with the user and file ids the page passed.
            table.Rows.Add(UID, FID, field.Name, field.Value)
        Next
        Return table
    End Function

#End Region

End Class
