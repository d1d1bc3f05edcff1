Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports Microsoft.Web.Services2
Imports Microsoft.Web.Services2.Security
Imports Microsoft.Web.Services2.Security.Tokens

''' <summary>
''' The request handling that the client API shares: the API pages (~/API/) create it for each
''' request, and the JALVIRIOToolbox web service is built on it. It reads the request XML
''' (&lt;requests&gt;&lt;request companyid username computername Password .../&gt;&lt;/requests&gt;), checks the
''' company's licence for the product, the device and the user, and writes the answers.
''' </summary>
Public Class GalraTroConsole
    Inherits System.Web.Services.WebService

    Public consoleBL As New BL.JALVIRIOConsoleBL
    Public blC As New BL.JALVIRIOCommon

    Public da As New BL.DataAccess

    Public retString As String = ""

    ''' <summary>
    ''' Debug tracing is on only when the DebugMode app setting is exactly "1"; any other value, or
    ''' a missing one, leaves it off.
    ''' </summary>
    Public boolDebug As Boolean = System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1"
    ''' <summary>
    ''' Visual Basic strings have no escape sequences, so the suffix is taken literally as "API"
    ''' followed by two backslash characters.
    ''' </summary>
    Public strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation") & "API\\"

    ''' <summary>
    ''' Holds the default product, which enables the device-name check in LoadToolbox and the Reset
    ''' attribute in AuthenticationFailedXML; AuthenticateCompany checks the licence for this value.
    ''' </summary>
    Public strProductCheck As String = "GalraTro" 'The product the request is for; the API pages are GalraTro's
    Public strRequestType As String
    ''' <summary>
    ''' Declared as String, but it is filled through CleanAttributeValue with the "Integer" rule, so
    ''' it holds either the request's digits or "0".
    ''' </summary>
    Public intCID As String 'The ID for the Company associated to the request 
    Public strUserName As String
    Public strPassword As String
    ''' <summary>
    ''' Picks the sign-in path in AuthenticateUser: 1 or 3 checks the database, 2 the membership
    ''' provider, 4 a signed SOAP token and 9 a job GUID. It starts from the company value, and the
    ''' user's value replaces it when above zero.
    ''' </summary>
    Public intATID As Integer 'The ID for the User ATID associated to the request
    Public strClientVersion As String
    Public strDeviceName As String
    Public strOS As String

    ''' <summary>
    ''' Filled from DistributionValue for the FC put and error requests, but from JobStatusValue for
    ''' GSUpdateStatus.
    ''' </summary>
    Public strDistributionValue As String

    ''' <summary>
    ''' Set only by AuthenticateCompany on success; AuthenticateUser and GetUser read it, so the
    ''' company must be authenticated first.
    ''' </summary>
    Public drCompany As DataRow '- this is the JALVIRIOCompany record for the CID 
    Public drUser As DataRow '- this is the JALVIRIOUser record for the UID 

    Public xml As XDocument
    Public xDec As XDeclaration = New XDeclaration("1.0", "UTF-8", "yes")
    Public binFile As Byte()

    Public strServerVersion As String = CALRAZO.Common.ServerVersion

    Public intFileID As Integer

    Public boolSendEmail As Boolean

    Public intInterval As Integer

    ''' <summary>
    ''' Used together with strGUID in the GUID sign-in path, where findGSDistGUID must confirm the
    ''' pair for the user.
    ''' </summary>
    Public intJID As Integer '@ JID , @ JSID
    Public intJSID As Integer '@ JID , @ JSID

    Public boolFirstRun As Boolean

    ''' <summary>
    ''' Non-empty only when a GSUpdateStatus request carries a GUID attribute; with an empty
    ''' password it switches both LoadToolbox and AuthenticateUser to the GUID path.
    ''' </summary>
    Public strGUID As String = ""

    '@JobName varchar(100) = NULL , @ProgFilesPath varchar(100) = NULL , @Command varchar(100) = NULL , 	@LeftFolder varchar(100) = NULL , @RightFolder varchar(100) = NULL , @ExitCode int = NULL
    Public strJobName As String
    Public strProgFilesPath As String
    Public strCommand As String
    Public strLeftFolder As String
    Public strRightFolder As String
    Public strExitCode As String
    Public dtTotalProcessorTime As Date
    Public intPhysicalMemoryUsage As Integer

    Public strStandardOutput As String
    Public strStandardError As String

    Public intLeftFiles As Integer
    Public intLeftFolders As Integer
    Public strLeftFreeSpace As String
    Public strLeftSpaceRequired As String
    Public intRightFiles As Integer
    Public intRightFolders As Integer
    Public strRightFreeSpace As String
    Public strRightSpaceRequired As String
    Public intNumChanges As Integer
    Public intNumConflicts As Integer
    Public intNumErrors As Integer

    'toolbListMessaging variables
    Public intMsgID As Integer
    Public intMsgTypeID As Integer
    Public strMsgSubject As String
    Public strMsgBody As String
    Public strTo As String
    Public strCC As String
    Public strBCC As String

    ''' <summary>The user whom the request authenticated.</summary>
    Public ReadOnly Property intUID As Integer
        Get
            ' drUser is set only when AuthenticateUser succeeds, so reading this before then fails
            ' on a Nothing row.
            Return drUser("UID")
        End Get
    End Property

    ''' <summary>The body of a posted request, the request XML.</summary>
    Public Function ProcessInputStream(ByVal input As Stream) As String
        ' Disposing the reader at the end of Using also closes the input stream, so the stream
        ' can't be read again afterwards.
        Using reader As New StreamReader(input, Text.Encoding.UTF8)
            Return reader.ReadToEnd
        End Using
    End Function

    ''' <summary>
    ''' Returns True only when parsing, the company licence, the optional device check, the user
    ''' sign-in and the password rule all pass. On each failure, retString holds the message from
    ''' the failing step, which AuthenticationFailedXML reports. CheckPassword True rejects an empty
    ''' password even after a successful sign-in.
    ''' </summary>
    Public Function LoadToolbox(ByVal strInput As String, Optional ByVal CheckPassword As Boolean = True) As Boolean
        Dim boolLoaded As Boolean = False

        ' Frame 1 is the caller of LoadToolbox, so the calling method's name becomes the request
        ' type and decides which attributes ParseInput reads; renaming a web method changes how
        ' its requests are parsed.
        Dim sf As New StackFrame(1)

        Dim ss As New CALRAZO.SharedEncryption
        blC.trace(" ", boolDebug, strDebugLocation)
        strRequestType = sf.GetMethod.Name
        ' A client API page calls from its Page_Load: its request is read as the web method of the
        ' same purpose reads it (get-jobs as GSGetJobList, new-user as GSNewUserSetup, the job-run
        ' pages and update-log as GSUpdateStatus).
        If strRequestType = "Page_Load" Then
            Dim page As Type = sf.GetMethod.DeclaringType
            ' Example: a Page_Load in a class derived from API_default is treated as GSGetJobList,
            ' one derived from API_api_new_user as GSNewUserSetup, and any other page as
            ' GSUpdateStatus. ParseInput has no case for GSNewUserSetup, so only the common
            ' attributes are read for it.
            strRequestType = If(GetType(API_default).IsAssignableFrom(page), "GSGetJobList", If(GetType(API_api_new_user).IsAssignableFrom(page), "GSNewUserSetup", "GSUpdateStatus"))
        End If

        blC.trace("JALVIRIOToolBoxList v" & strServerVersion & " - " & strRequestType & " started", boolDebug, strDebugLocation)
        ' On a parse failure the empty branch falls through to return False, with retString
        ' already set by ParseInput.
        If ParseInput(strInput) = False Then
        Else
            'toolbox file manipulation and distribution

            ss.keyGenerator()
            ss.setupCipher()
            strPassword = ss.decrypt(strPassword)

            ' Kept so a GSConfirmUser request can sign in with a blank password and then have its
            ' real value back before the CheckPassword test.
            Dim strPasswordTemp As String = strPassword

            ' Must run before the device check and AuthenticateUser, because it sets drCompany and
            ' the company's ATID.
            If AuthenticateCompany(strProductCheck) = False Then
            Else
                Dim boolDeviceOK As Boolean = True

                Select Case strProductCheck
                    Case "GalraTro"
                        ' The column's text "True" or "False" converts to Boolean; a DBNull column
                        ' gives empty text, and that conversion throws.
                        boolSendEmail = drCompany("SendEmail").ToString

                        ' Only when the company requires it must the request's user name equal the
                        ' user registered for the computer name within the company; a mismatch
                        ' stops the sign-in before AuthenticateUser.
                        If drCompany("CheckDeviceName").ToString = True Then
                            ' check strDeviceName against strUserName
                            If strUserName <> consoleBL.getUserFromDevice(intCID, strDeviceName, boolDebug, strDebugLocation) Then
                                retString = "*** Authentication Failed (DeviceName)"
                                boolDeviceOK = False
                            End If
                        End If
                End Select

                If boolDeviceOK Then
                    'we not need the password for GSConfirmUser
                    'since it amy not be set
                    If strRequestType = "GSConfirmUser" Then
                        ' Blanked only while AuthenticateUser runs; it is restored right after a
                        ' success, so the later empty-password test sees the value that was sent.
                        strPassword = ""
                    End If

                    If AuthenticateUser() Then

                        If strRequestType = "GSConfirmUser" Then
                            strPassword = strPasswordTemp
                        End If

                        'password not required for server api status updates (FirstRuns)
                        If strRequestType = "GSUpdateStatus" And strPassword = "" And strGUID <> "" Then
                            CheckPassword = False
                        End If

                        ' Truth table: CheckPassword True with "" fails; True with "x" passes;
                        ' False passes with either value.
                        If Not (CheckPassword And strPassword = "") Then
                            boolLoaded = True
                        End If
                    End If
                End If
            End If

        End If
        blC.trace("boolLoaded: " & boolLoaded, boolDebug, strDebugLocation)

        Return boolLoaded

    End Function

    ''' <summary>
    ''' Takes values only when the document has exactly one /requests/request element; zero or
    ''' several still return True but leave the fields unchanged. Malformed XML or any other
    ''' exception returns False with the parse-failed message. With XmlResolver Nothing, no DTD or
    ''' external entity is fetched.
    ''' </summary>
    Protected Function ParseInput(ByVal strInput As String) As Boolean

        Dim boolSuccess As Boolean = False
        Dim requestList As New List(Of Tuple(Of String, Object, String))

        Try

            blC.trace(" parseInput - strReqType: " & strRequestType & " | strInput: " & strInput, boolDebug, strDebugLocation) '
            Dim objDoc As New XmlDocument
            objDoc.XmlResolver = Nothing
            objDoc.Load(New IO.StringReader(strInput))

            Dim m_nodelist As XmlNodeList
            Dim m_node As XmlNode
            m_nodelist = objDoc.SelectNodes("/requests/request")


            For Each m_node In m_nodelist
                If m_nodelist.Count = 1 Then
                    ' A missing or non-numeric companyid becomes "0", which finds no company row.
                    intCID = CleanAttributeValue(m_node, "companyid", "Integer")
                    strUserName = CleanAttributeValue(m_node, "username", "String")

                    'always require device name from toolbox
                    strDeviceName = CleanAttributeValue(m_node, "computername", "String")

                    ' XML attribute names are case-sensitive, so this one must be sent as
                    ' "Password" while most others are lower case.
                    strPassword = CleanAttributeValue(m_node, "Password", "String")
                    strClientVersion = CleanAttributeValue(m_node, "Version", "String")
                    strOS = CleanAttributeValue(m_node, "OS", "String")

                    ' Request-specific attributes are read only for the matching request type; for
                    ' any other type those fields keep their earlier values.
                    Select Case strRequestType

                        Case "RFGetFile"
                            intFileID = CleanAttributeValue(m_node, "FID", "Integer")

                        Case "FCGetFile", "FCGetCommand", "FCUndoCheckout", "FCGetHistory", "MsgGetFC", "MsgGetFileUserList"
                            intFileID = CleanAttributeValue(m_node, "FCID", "Integer")

                        Case "FCPutCommand", "FCReportError"
                            intFileID = CleanAttributeValue(m_node, "FCID", "Integer")
                            strDistributionValue = CleanAttributeValue(m_node, "DistributionValue", "String")

                        Case "MsgViewed", "MsgGet"
                            intMsgID = CleanAttributeValue(m_node, "MsgID", "Integer")

                        Case "MsgUpdate"
                            intMsgID = CleanAttributeValue(m_node, "MsgID", "Integer")
                            intMsgTypeID = CleanAttributeValue(m_node, "MsgTypeID", "Integer")
                            strMsgSubject = CleanAttributeValue(m_node, "MsgSubject", "String")
                            strMsgBody = CleanAttributeValue(m_node, "MsgBody", "String")
                            intFileID = CleanAttributeValue(m_node, "FCID", "Integer")
                            strTo = CleanAttributeValue(m_node, "To", "String")
                            strCC = CleanAttributeValue(m_node, "CC", "String")
                            strBCC = CleanAttributeValue(m_node, "BCC", "String")

                        Case "GSGetJobList"
                            intInterval = CleanAttributeValue(m_node, "Interval", "Integer")
                            ' Boolean.TryParse accepts "true" or "True" in any case, but "1" or
                            ' "yes" fail and become False.
                            boolFirstRun = CleanAttributeValue(m_node, "FirstRun", "Boolean")

                        Case "GSUpdateStatus"
                            intJID = CleanAttributeValue(m_node, "JID", "Integer")
                            intJSID = CleanAttributeValue(m_node, "JSID", "Integer")
                            strDistributionValue = CleanAttributeValue(m_node, "JobStatusValue", "String")
                            strGUID = CleanAttributeValue(m_node, "GUID", "String")

                            ' Read separately under On Error Resume Next, so a failure among these
                            ' optional fields can't fail the whole parse.
                            ParseInput_GSUpdateStatus_Optional(m_node)

                    End Select

                End If
            Next
            boolSuccess = True
        Catch ex As Exception
            retString = "*** Invalid Input, Parse Failed"
            boolSuccess = False
        End Try
        blC.trace("  intCID: " & intCID & " | strUserName: " & strUserName & " | strPassword: " & blC.obfuscatePassword(strPassword) & " | strClientVersion: " & strClientVersion & " | strDeviceName: " & strDeviceName & " | strOS: " & strOS & " | intFileID: " & intFileID _
        & " | strDistributionValue: " & strDistributionValue & " | strGUID: " & strGUID & " | intMsgID: " & intMsgID & " | intMsgTypeID: " & intMsgTypeID & " | strMsgSubject: " & strMsgSubject & " | strMsgBody: " & strMsgBody & " | strTo: " & strTo & " | strCC: " & strCC & " | strBCC: " & strBCC _
        & " | intInterval: " & intInterval & " | intJID: " & intJID & " | intJSID: " & intJSID, boolDebug, strDebugLocation)

        Return boolSuccess

    End Function

    Protected Sub ParseInput_GSUpdateStatus_Optional(ByVal m_node As System.Xml.XmlNode)
        ' A statement that throws is skipped and its field keeps its earlier value, while the
        ' following fields are still read.
        On Error Resume Next

        strJobName = CleanAttributeValue(m_node, "JobName", "String")
        strProgFilesPath = CleanAttributeValue(m_node, "ProgFilesPath", "String")
        strCommand = CleanAttributeValue(m_node, "Command", "String")
        strLeftFolder = CleanAttributeValue(m_node, "LeftFolder", "String")
        strRightFolder = CleanAttributeValue(m_node, "RightFolder", "String")
        strExitCode = CleanAttributeValue(m_node, "ExitCode", "String")

        strStandardError = CleanAttributeValue(m_node, "StandardError", "String")

        intLeftFiles = CleanAttributeValue(m_node, "LeftFiles", "Integer")
        intLeftFolders = CleanAttributeValue(m_node, "LeftFolders", "Integer")
        strLeftFreeSpace = CleanAttributeValue(m_node, "LeftFreeSpace", "String")
        intRightFiles = CleanAttributeValue(m_node, "RightFiles", "Integer")
        intRightFolders = CleanAttributeValue(m_node, "RightFolders", "Integer")
        strRightFreeSpace = CleanAttributeValue(m_node, "RightFreeSpace", "String")
        intNumChanges = CleanAttributeValue(m_node, "NumChanges", "Integer")
        intNumConflicts = CleanAttributeValue(m_node, "NumConflicts", "Integer")
        intNumErrors = CleanAttributeValue(m_node, "NumErrors", "Integer")

    End Sub

    ''' <summary>
    ''' Always returns text: a missing attribute gives "" before the type rule runs. With "Integer",
    ''' "abc" or the overflowing "99999999999" give "0", while a valid value such as " 42 " passes
    ''' TryParse and is returned as sent. With "Boolean" a bad value gives "False", and with
    ''' "DateTime" it gives "". Any other type name returns the raw value.
    ''' </summary>
    Protected Function CleanAttributeValue(ByVal m_node As System.Xml.XmlNode, ByVal strAttribute As String, Optional ByVal strType As String = "String") As String
        Dim strReturn As String = ""
        Try
            If Not IsNothing(m_node.Attributes.GetNamedItem(strAttribute)) Then
                strReturn = m_node.Attributes.GetNamedItem(strAttribute).Value
            End If

            Select Case strType
                Case "Integer"
                    Dim intTemp As Integer
                    If Integer.TryParse(strReturn, intTemp) = False Then
                        ' The integer 0 is converted implicitly, so the string "0" is returned.
                        strReturn = 0
                    End If
                Case "Boolean"
                    Dim boolTemp As Boolean
                    If Boolean.TryParse(strReturn, boolTemp) = False Then
                        strReturn = False
                    End If
                Case "DateTime"
                    Dim dtTemp As Date
                    If Date.TryParse(strReturn, dtTemp) = False Then
                        strReturn = ""
                    End If
            End Select


        Catch ex As Exception
            ' Reached when the node or its attribute collection is Nothing, for example for a
            ' non-element node.
            strReturn = ""
        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' An empty filter passes. Otherwise each filter element passes when all of its child
    ''' conditions hold, and the result is True as soon as any one filter passes (OR of ANDs). A
    ''' document without filters, or a filter without conditions, gives False, and an unknown type
    ''' or operator returns False at once for the whole call.
    ''' </summary>
    Public Function ProccessFilter(ByVal strFilter As String, Optional ByVal strIP As String = "") As Boolean
        Dim boolReturn As Boolean = False
        Dim m_nodelist As XmlNodeList
        Dim m_node As XmlNode
        Dim strFilterValue As String = ""
        blC.trace(" ProccessFilter: " & strFilter, boolDebug, strDebugLocation)
        If strFilter = "" Then
            boolReturn = True
        Else
            Dim objDoc As New XmlDocument
            objDoc.Load(New IO.StringReader(strFilter))

            m_nodelist = objDoc.SelectNodes("/jalvirio/filters/filter")

            For Each m_node In m_nodelist
                ' Stops at the first filter whose conditions all held.
                If boolReturn = True Then Exit For
                Dim parent As System.Xml.XmlNode = m_node
                For Each child As System.Xml.XmlNode In parent.ChildNodes
                    blC.trace("  type: " & child.Attributes.GetNamedItem("type").Value, boolDebug, strDebugLocation)


                    Select Case child.Attributes.GetNamedItem("type").Value
                        Case "IP"
                            ' A caller-supplied address takes precedence; otherwise the address of
                            ' the current request's client is used.
                            strFilterValue = IIf(strIP = "", Me.Context.Request.UserHostAddress, strIP)
                        Case "Time"
                            ' The current time as culture-formatted text, so the filter's bounds
                            ' must be written in the same format.
                            strFilterValue = Date.Now.ToString
                        Case Else
                            blC.trace("  Invalid Value", boolDebug, strDebugLocation)
                            Return False
                    End Select

                    blC.trace("  operator: " & child.Attributes.GetNamedItem("operator").Value, boolDebug, strDebugLocation)
                    Select Case child.Attributes.GetNamedItem("operator").Value
                        Case "like"

                            If strFilterValue Like child.Attributes.GetNamedItem("valuelow").Value Then
                                boolReturn = True
                            Else
                                boolReturn = False
                                ' Leaves only this filter's condition loop; the outer loop goes on
                                ' to the next filter with boolReturn False.
                                Exit For
                            End If

                        Case "not like"

                            If Not strFilterValue Like child.Attributes.GetNamedItem("valuelow").Value Then
                                boolReturn = True
                            Else
                                boolReturn = False
                                Exit For
                            End If

                        Case "between"

                            If child.Attributes.GetNamedItem("valuelow").Value < strFilterValue And child.Attributes.GetNamedItem("valuehigh").Value > strFilterValue Then
                                boolReturn = True
                            Else
                                boolReturn = False
                                Exit For
                            End If
                        Case Else
                            blC.trace("  Invalid Value", boolDebug, strDebugLocation)
                            Return False
                    End Select
                Next


            Next
        End If
        blC.trace(" ProccessFilter: " & boolReturn, boolDebug, strDebugLocation)
        Return boolReturn

    End Function

    ''' <summary>
    ''' Uses the first company row for intCID; a missing row or a failed licence check sets
    ''' retString and returns False. The licence XML path is resolved against the parent of the
    ''' current request's folder, so a request under ~/API/ uses the file at the site root.
    ''' </summary>
    Protected Function AuthenticateCompany(ByVal ProductCheck As String) As Boolean
        Dim boolAuth As Boolean = False
        Dim dt As New DataTable

        blC.trace(" AuthenticateCompany - CID: " & intCID, boolDebug, strDebugLocation)
        dt = da.JALVIRIOCompany("SELECT", intCID).Tables(0)

        If dt.Rows.Count > 0 Then
            drCompany = dt.Rows(0)

            If consoleBL.RunCompany(ProductCheck, intCID, blC.nz(drCompany("CompanyName").ToString, ""), Server.MapPath("..\JALVIRIOConsoleLicense.xml"), boolDebug, strDebugLocation) = True Then
                ' The company's default sign-in type, which AuthenticateUser may override per
                ' user.
                intATID = drCompany("ATID").ToString
                boolAuth = True
            Else
                retString = "*** Authentication Failed (Company)"
            End If

        Else
            retString = "*** Authentication Failed (Company)"

        End If
        blC.trace("  boolAuth: " & boolAuth, boolDebug, strDebugLocation)
        Return boolAuth

    End Function

    ''' <summary>
    ''' Needs drCompany from AuthenticateCompany. It settles intATID in this order: company value,
    ''' then the user's own value if above zero, then 9 for GUID status updates, then 0 if the last
    ''' GS status was a failure. It authenticates by the matching path, and succeeds when that path
    ''' yields at least one user row, which becomes drUser.
    ''' </summary>
    Protected Function AuthenticateUser() As Boolean
        Dim boolAuth As Boolean = False
        Dim dt As New DataTable

        blC.trace(" AuthenticateUser - CID: " & intCID & " | UserName: " & strUserName & " | Password: " & blC.obfuscatePassword(strPassword) & " | Company ATID: " & intATID, boolDebug, strDebugLocation)

        ' Reset to the company value at the start, so an override from an earlier step or call
        ' doesn't carry into this one.
        intATID = drCompany("ATID").ToString

        dt = da.JALVIRIOUser("SELECT", , intCID, strUserName).Tables(0)
        'get user
        If dt.Rows.Count > 0 Then

            ' The column text is compared as a number: with company ATID 2 and user ATID 3 the
            ' database path is used, while a user value of 0 keeps 2.
            If (dt.Rows(0).Item("ATID").ToString > 0) Then
                blC.trace("  User ATID", boolDebug, strDebugLocation)
                intATID = dt.Rows(0).Item("ATID").ToString
            End If

            If strRequestType = "GSUpdateStatus" And strPassword = "" And strGUID <> "" Then
                blC.trace("  GUID ATID", boolDebug, strDebugLocation)
                intATID = 9
            End If

            'Only check the last auth status if it is a GS request
            If Left(strRequestType, 2) = "GS" And intATID <> 1 And strRequestType <> "GSAuthenticate" Then
                If Not GetLastGSAuthStatus(dt.Rows(0).Item("UID").ToString, intCID) Then
                    blC.trace("  GetLastGSAuthStatus ATID", boolDebug, strDebugLocation)
                    intATID = 0
                End If
            End If
        End If

        ' Emptied so that a type with no case below, such as 0, ends with zero rows and a failed
        ' sign-in.
        dt = New DataTable

        blC.trace("  Auth ATID: " & intATID, boolDebug, strDebugLocation)

        Select Case intATID
            Case 1, 3 '- User in Database

                blC.trace("  da.JALVIRIOUser - Action: Authenticate", boolDebug, strDebugLocation)
                dt = da.JALVIRIOUser("Authenticate", , intCID, strUserName, , , , , , strPassword).Tables(0)

            Case 2

                '- User in Active Directory
                blC.trace("  mp.ValidateUser | UserName@Domain: " & strUserName & "@" & drCompany("DomainName").ToString, boolDebug, strDebugLocation)

                ' The provider is looked up by the name "MembershipProvider" in the site
                ' configuration, and the user name is sent as user@DomainName of the company.
                If System.Web.Security.Membership.Providers("MembershipProvider").ValidateUser(strUserName & "@" & drCompany("DomainName").ToString, strPassword) Then
                    ' A directory user who passes gets a database row, created on first sign-in by
                    ' GetUser.
                    dt = GetUser(intCID, strUserName, drCompany)
                End If

            Case 4
                '-- User valid with Company Token
                blC.trace("  ValidateToken", boolDebug, strDebugLocation)
                If ValidateToken() = True Then
                    dt = GetUser(intCID, strUserName, drCompany)
                End If

            Case 9
                blC.trace("  GUID", boolDebug, strDebugLocation)
                ' The GUID path accepts the user only if the row exists and findGSDistGUID
                ' confirms the GUID for this company, user and JID; otherwise the table is
                ' emptied.
                dt = da.JALVIRIOUser("SELECT", , intCID, strUserName).Tables(0)
                If dt.Rows.Count > 0 Then
                    If consoleBL.findGSDistGUID(intCID, dt.Rows(0)("UID").ToString, intJID, strGUID) = False Then
                        dt = New DataTable
                    End If
                End If

        End Select

        If dt.Rows.Count = 0 Then
            retString = "*** Authentication Failed (User)"
        Else
            boolAuth = True
            drUser = dt.Rows(0)
        End If
        blC.trace("  boolAuth: " & boolAuth, boolDebug, strDebugLocation)
        Return boolAuth

    End Function

    ''' <summary>
    ''' Returns False when the user's status text starts with "***", such as "*** Authentication
    ''' Failed". A status row is needed, because Rows(0) throws on an empty table.
    ''' </summary>
    Public Function GetLastGSAuthStatus(ByVal intUID As Integer, ByVal intCID As Integer) As Boolean
        Dim boolReturn As Boolean = True

        Dim dt As DataTable

        dt = da.JALVIRIOUser("Status", intUID, intCID).Tables(0)

        If Left(dt.Rows(0)("GSStatus").ToString, 3) = "***" Then
            boolReturn = False
        End If

        Return boolReturn
    End Function

    ''' <summary>
    ''' When the company and user name have no row yet, one is created through updJALVIRIOUser with
    ''' the name, user@domain and the company domain, then read again. If no row appears, the empty
    ''' table makes the sign-in fail.
    ''' </summary>
    Public Function GetUser(ByVal intCID As Integer, _
                            ByVal strUserName As String, _
                            ByVal drCompany As DataRow) As DataTable
        Dim dt As New DataTable

        dt = da.JALVIRIOUser("SELECT", , intCID, strUserName).Tables(0)

        blC.trace("  GetUser - dt.Rows.Count: " & dt.Rows.Count, boolDebug, strDebugLocation)

        If dt.Rows.Count = 0 Then

            'get user and CompanyID and make sure the UID is > 0
            consoleBL.updJALVIRIOUser(0, intCID, strUserName, strUserName, strUserName & "@" & drCompany("DomainName").ToString, "Password", "", "", "", "", "", "", "", "", "", drCompany("DomainName").ToString, 0)

            dt = da.JALVIRIOUser("SELECT", , intCID, strUserName).Tables(0)

        End If

        Return dt
    End Function

    ''' <summary>
    ''' Replaces the shared xml field and returns a root element holding Authentication with
    ''' Authenticated="1" and the final ATID.
    ''' </summary>
    Public Function AuthenticationSuccessXML() As String

        xml = New XDocument(xDec, New XElement("JALVIRIO"))
        xml.Element("JALVIRIO").Add( _
                                New XElement("Authentication", _
                                             New XAttribute("Authenticated", 1), New XAttribute("ATID", intATID)))
        Return xml.ToString
    End Function

    ''' <summary>
    ''' A given message replaces retString; an empty retString is reported as "*** Authentication
    ''' Failed (Unknown)". For the default product, a Reset="1" attribute is added when the user's
    ''' status starts with "Authentication Reset", so the client can tell a reset apart from a wrong
    ''' password.
    ''' </summary>
    Public Function AuthenticationFailedXML(Optional ByVal strMessage As String = "") As String
        Dim dtUser As DataSet
        Dim intUID As Integer
        Dim GSStatus As String

        If strMessage <> "" Then retString = strMessage
        xml = New XDocument(xDec, New XElement("JALVIRIO"))
        xml.Element("JALVIRIO").Add( _
                             New XElement("Authentication", _
                             New XAttribute("Authenticated", 0), _
                             New XAttribute("returnValue", blC.nz(retString, "*** Authentication Failed (Unknown)")), _
                             New XAttribute("ATID", intATID)))

        If strProductCheck = "GalraTro" Then
            'moved so that it log for a failed auth due to PW reset/profile push update
            'check to see if the user has been reset

            dtUser = da.JALVIRIOUser("SELECT", , intCID, strUserName)

            If dtUser.Tables(0).Rows.Count > 0 Then
                intUID = dtUser.Tables(0).Rows(0).Item("UID").ToString
                dtUser = da.JALVIRIOUser("Status", intUID, intCID)
                If dtUser.Tables(0).Rows.Count > 0 Then
                    GSStatus = dtUser.Tables(0).Rows(0).Item("GSStatus").ToString
                    If Left(GSStatus, Len("Authentication Reset")) = "Authentication Reset" Then
                        xml.Element("JALVIRIO").Element("Authentication").Add( _
                       New XAttribute("Reset", 1))
                    End If
                End If
            End If
        End If
        Return xml.ToString
    End Function

    ''' <summary>
    ''' Looks through the WS-Security elements of the current SOAP request. Only signatures that
    ''' cover the SOAP body count: a UsernameToken signer must be in BUILTIN\Users, and a Kerberos
    ''' signer must have an authenticated identity. Each qualifying signature overwrites the result,
    ''' so the last one decides; other token types leave it unchanged.
    ''' </summary>
    Public Function ValidateToken() As Boolean
        Dim boolReturn As Boolean = False

        Dim secElements As SecurityElementCollection
        Dim secElement As ISecurityElement
        Dim msgSig As MessageSignature
        Dim sigTok As SecurityToken

        Try

            blC.trace(" ValidateToken", boolDebug, strDebugLocation)

            blC.trace("  RequestSoapContext.Current.Security.Elements: " & RequestSoapContext.Current.Security.Elements.ToString, boolDebug, strDebugLocation)

            'Loop through all the security elements in the header..
            secElements = RequestSoapContext.Current.Security.Elements
            For Each secElement In secElements

                blC.trace("  secElement: " & secElement.ToString, boolDebug, strDebugLocation)

                If TypeOf secElement Is MessageSignature Then
                    blC.trace("  TypeOf: MessageSignature", boolDebug, strDebugLocation)

                    'Note: MessageSignature do not implement the Principal interface so there is no need to check the roles...

                    msgSig = CType(secElement, MessageSignature)

                    blC.trace("  msgSig: " & msgSig.ToString & " | msgSig.SignatureOptions: " & msgSig.SignatureOptions _
                    & " | SignatureOptions.IncludeSoapBody: " & SignatureOptions.IncludeSoapBody, boolDebug, strDebugLocation)

                    '-- Check for Sepcific signature options used...
                    If msgSig.SignatureOptions And SignatureOptions.IncludeSoapBody Then

                        'Extract the security token used to sign the message
                        'This will allow us to check what credential type was used (x509/usernametoken/kerberos etc)
                        'just like we did with other security elements..
                        sigTok = msgSig.SigningToken

                        ' Reached only when the signature options include IncludeSoapBody, tested
                        ' as a bit flag, so a signature over headers alone is ignored.
                        blC.trace("  sigTok: " & sigTok.ToString, boolDebug, strDebugLocation)

                        'The token just like wioth security elements implements the IPrincipal interface so we can inspect roles as with other security elements
                        If TypeOf sigTok Is UsernameToken Then
                            blC.trace("  sigTok.TypeOf: UsernameToken", boolDebug, strDebugLocation)
                            'NOTE: the roles for UsernameTokens are the windows groups..
                            '  for example "YOURDOMAIN\USERS", where "YOURDOMAIN" is the machine name for local accounts
                            boolReturn = sigTok.Principal.IsInRole("BUILTIN\Users")
                        ElseIf TypeOf sigTok Is KerberosToken Then
                            blC.trace("  sigTok.TypeOf: KerberosToken", boolDebug, strDebugLocation)

                            boolReturn = sigTok.Principal.Identity.IsAuthenticated

                        End If

                    End If
                End If
            Next
        Catch ex As Exception
            blC.trace(" ex.Message: " & ex.Message, boolDebug, strDebugLocation)
            boolReturn = False
            ' The exception is rethrown after being traced, so callers get the error and not the
            ' False set just before.
            Throw
        End Try

        blC.trace("  boolReturn: " & boolReturn, boolDebug, strDebugLocation)
        Return boolReturn
    End Function

End Class
