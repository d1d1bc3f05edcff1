Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Linq

Imports Microsoft.Web.Services2
Imports Microsoft.Web.Services2.Security
Imports Microsoft.Web.Services2.Security.Tokens

Imports System.IO

<System.Web.Services.WebService(Namespace:="http://segconsole.example/")> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<ToolboxItem(False)> _
<System.Web.Script.Services.ScriptService()> _
Public Class JALVIRIOToolbox
    Inherits System.Web.Services.WebService

    Dim consoleBL As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon

    Dim da As New BL.DataAccess

    Dim retString As String = ""

    Dim boolDebug As Boolean = System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1"
    Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation") & "API\\"

    Dim strProductCheck As String
    Dim strRequestType As String
    Dim intCID As String 'The ID for the Company associated to the request 
    Dim strUserName As String
    Dim strPassword As String
    Dim intATID As Integer 'The ID for the User ATID associated to the request
    Dim strClientVersion As String
    Dim strDeviceName As String
    Dim strOS As String

    Dim strDistributionValue As String

    Dim drCompany As DataRow '- this is the JALVIRIOCompany record for the CID 
    Dim drUser As DataRow '- this is the JALVIRIOUser record for the UID 

    Dim xml As XDocument
    Dim xDec As XDeclaration = New XDeclaration("1.0", "UTF-8", "yes")
    Dim binFile As Byte()

    Dim strServerVersion As String = CALRAZO.Common.ServerVersion

    Dim intFileID As Integer

    Dim boolSendEmail As Boolean

    Dim intInterval As Integer

    Dim intJID As Integer '@ JID , @ JSID
    Dim intJSID As Integer '@ JID , @ JSID

    Dim boolFirstRun As Boolean

    Dim strGUID As String = ""

    '@JobName varchar(100) = NULL , @ProgFilesPath varchar(100) = NULL , @Command varchar(100) = NULL , 	@LeftFolder varchar(100) = NULL , @RightFolder varchar(100) = NULL , @ExitCode int = NULL
    Dim strJobName As String
    Dim strProgFilesPath As String
    Dim strCommand As String
    Dim strLeftFolder As String
    Dim strRightFolder As String
    Dim strExitCode As String
    Dim dtTotalProcessorTime As Date
    Dim intPhysicalMemoryUsage As Integer

    Dim strStandardOutput As String
    Dim strStandardError As String

    Dim intLeftFiles As Integer
    Dim intLeftFolders As Integer
    Dim strLeftFreeSpace As String
    Dim strLeftSpaceRequired As String
    Dim intRightFiles As Integer
    Dim intRightFolders As Integer
    Dim strRightFreeSpace As String
    Dim strRightSpaceRequired As String
    Dim intNumChanges As Integer
    Dim intNumConflicts As Integer
    Dim intNumErrors As Integer

    'toolbListMessaging variables
    Dim intMsgID As Integer
    Dim intMsgTypeID As Integer
    Dim strMsgSubject As String
    Dim strMsgBody As String
    Dim strTo As String
    Dim strCC As String
    Dim strBCC As String

    Private Function LoadToolbox(ByVal strInput As String, Optional ByVal CheckPassword As Boolean = True) As Boolean
        Dim boolLoaded As Boolean = False

        Dim sf As New StackFrame(1)

        Dim ss As New CALRAZO.SharedEncryption
        blC.trace(" ", boolDebug, strDebugLocation)
        strRequestType = sf.GetMethod.Name

        blC.trace("JALVIRIOToolBoxList v" & strServerVersion & " - " & strRequestType & " started", boolDebug, strDebugLocation)
        If ParseInput(strInput) = False Then
        Else
            'toolbox file manipulation and distribution

            ss.keyGenerator()
            ss.setupCipher()
            strPassword = ss.decrypt(strPassword)

            Dim strPasswordTemp As String = strPassword

            If AuthenticateCompany(strProductCheck) = False Then
            Else
                Dim boolDeviceOK As Boolean = True

                Select Case strProductCheck
                    Case "GalraTro"
                        boolSendEmail = drCompany("SendEmail").ToString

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

    Private Function ParseInput(ByVal strInput As String) As Boolean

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
                    intCID = CleanAttributeValue(m_node, "companyid", "Integer")
                    strUserName = CleanAttributeValue(m_node, "username", "String")

                    'always require device name from toolbox
                    strDeviceName = CleanAttributeValue(m_node, "computername", "String")

                    strPassword = CleanAttributeValue(m_node, "Password", "String")
                    strClientVersion = CleanAttributeValue(m_node, "Version", "String")
                    strOS = CleanAttributeValue(m_node, "OS", "String")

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
                            boolFirstRun = CleanAttributeValue(m_node, "FirstRun", "Boolean")

                        Case "GSUpdateStatus"
                            intJID = CleanAttributeValue(m_node, "JID", "Integer")
                            intJSID = CleanAttributeValue(m_node, "JSID", "Integer")
                            strDistributionValue = CleanAttributeValue(m_node, "JobStatusValue", "String")
                            strGUID = CleanAttributeValue(m_node, "GUID", "String")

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

    Private Sub ParseInput_GSUpdateStatus_Optional(ByVal m_node As System.Xml.XmlNode)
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
        strLeftFreeSpace = CleanAttributeValue(m_node, "strLeftFreeSpace", "String")
        intRightFiles = CleanAttributeValue(m_node, "RightFiles", "Integer")
        intRightFolders = CleanAttributeValue(m_node, "RightFolders", "Integer")
        strRightFreeSpace = CleanAttributeValue(m_node, "RightFreeSpace", "String")
        intNumChanges = CleanAttributeValue(m_node, "NumChanges", "Integer")
        intNumConflicts = CleanAttributeValue(m_node, "NumConflicts", "Integer")
        intNumErrors = CleanAttributeValue(m_node, "NumErrors", "Integer")

    End Sub

    Private Function CleanAttributeValue(ByVal m_node As System.Xml.XmlNode, ByVal strAttribute As String, Optional ByVal strType As String = "String") As String
        Dim strReturn As String = ""
        Try
            If Not IsNothing(m_node.Attributes.GetNamedItem(strAttribute)) Then
                strReturn = m_node.Attributes.GetNamedItem(strAttribute).Value
            End If

            Select Case strType
                Case "Integer"
                    Dim intTemp As Integer
                    If Integer.TryParse(strReturn, intTemp) = False Then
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
            strReturn = ""
        End Try
        Return strReturn
    End Function

    '--- Begin FC

    <WebMethod()> _
    Public Function GSAuthenticate(ByVal strInput As String) As String

        Try

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSNewUserSetup(ByVal strInput As String) As String
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput, False) = True And strPassword = "" Then

                AuthenticationSuccessXML()
                strConfirmReturn = consoleBL.newUserSetup(drUser("UID").ToString, intCID, strDeviceName, boolSendEmail, boolDebug, strDebugLocation)
                If Left(strConfirmReturn, Len("newUserSetup Started - Password: ")) = "newUserSetup Started - Password: " Then
                    strPassword = Mid(strConfirmReturn, Len("newUserSetup Started - Password: ") + 1)


                    If boolSendEmail = True Then
                        xml.Element("JALVIRIO").Add( _
                                New XElement("newUserSetup", _
                                     New XAttribute("Status", "Success"), _
                                     New XAttribute("ATID", intATID), _
                                     New XAttribute("Password", strPassword)))


                    Else
                        strConfirmReturn = consoleBL.ConfirmUser(drUser("UID").ToString, intCID, strUserName, strPassword, "", boolDebug, strDebugLocation)

                        If strConfirmReturn = "ConfirmUser Complete" Then
                            xml.Element("JALVIRIO").Add( _
                                     New XElement("newUserSetup", _
                                          New XAttribute("Status", "Success"), _
                                          New XAttribute("ATID", intATID), _
                                          New XAttribute("Password", strPassword)))
                        Else
                            xml.Element("JALVIRIO").Add( _
                                               New XElement("newUserSetup", _
                                                    New XAttribute("Status", "Failed"), _
                                                    New XAttribute("Message", "ConfirmUser Failed")))
                        End If
                    End If

                Else
                    xml.Element("JALVIRIO").Add( _
                                             New XElement("newUserSetup", _
                                                  New XAttribute("Status", "Failed"), _
                                                  New XAttribute("Message", "newUserSetup Failed")))
                End If
            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        If strPassword = "" Then
            blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Else
            blC.trace("returnValue: " & xml.ToString.Replace(strPassword, blC.obfuscatePassword(strPassword)), boolDebug, strDebugLocation)
        End If
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSConfirmUser(ByVal strInput As String) As String
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then

                AuthenticationSuccessXML()
                strConfirmReturn = consoleBL.ConfirmUser(drUser("UID").ToString, intCID, strUserName, strPassword, "", boolDebug, strDebugLocation)


                If Left(strConfirmReturn, Len("ConfirmUser")) = "ConfirmUser" Then
                    xml.Element("JALVIRIO").Add( _
                            New XElement("ConfirmUser", _
                                 New XAttribute("Status", "Success")))
                Else
                    xml.Element("JALVIRIO").Add( _
                                            New XElement("ConfirmUser", _
                                                 New XAttribute("Status", "Failed")))
                End If

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSInvalidConfig(ByVal strInput As String) As String
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput, True) = True Then

                AuthenticationSuccessXML()
                'Log the User Status as InvalidGSConfig

                strConfirmReturn = consoleBL.updGSStatus(drUser("UID").ToString, -1, intCID, 5, "InvalidConfig - " & strDeviceName, boolDebug, strDebugLocation)

                xml.Element("JALVIRIO").Add( _
                            New XElement("InvalidGSConfig", _
                                 New XAttribute("Status", "Success"), _
                                  New XAttribute("Message", strConfirmReturn)))

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSGetJobList(ByVal strInput As String) As String

        Try

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                Dim intJID As Integer
                Dim strFilter As String

                Dim ds As DataSet
                Dim dr As DataRow

                xml.Element("JALVIRIO").Add( _
                     New XElement("JobList"))

                blC.trace("  getGSJobList - UID: " & drUser("UID").ToString & " | CID: " & intCID & " | Interval: " & intInterval, boolDebug, strDebugLocation)
                ds = da.JALVIRIOUser("getGSJobList", drUser("UID").ToString, intCID, , , , , , , , , , , , , , , , , , intInterval, , , boolFirstRun)

                For Each dr In ds.Tables(0).Rows

                    intJID = dr("JID").ToString
                    strFilter = dr("Filter").ToString

                    If ProccessFilter(dr("Filter").ToString) = True Then

                        strGUID = Guid.NewGuid.ToString

                        xml.Element("JALVIRIO").Element("JobList").Add( _
                            New XElement("Job", _
                                New XAttribute("JID", intJID), _
                                New XAttribute("JobName", dr("JobName").ToString), _
                                New XAttribute("JTID", dr("JTID").ToString), _
                                New XAttribute("RunMin", dr("RunMin").ToString), _
                                New XAttribute("NumRetry", dr("NumRetry").ToString), _
                                 New XAttribute("GUID", strGUID), _
                                  New XElement("Command", dr("Command").ToString)))

                        consoleBL.updGSStatus(drUser("UID").ToString, intJID, intCID, 1, strGUID, boolDebug, strDebugLocation)

                    End If
                Next

                consoleBL.updGSStatus(drUser("UID").ToString, -4, intCID, 4, "getGSJobList", boolDebug, strDebugLocation)


            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    Public Function ProccessFilter(ByVal strFilter As String) As Boolean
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
                If boolReturn = True Then Exit For
                Dim parent As System.Xml.XmlNode = m_node
                For Each child As System.Xml.XmlNode In parent.ChildNodes
                    blC.trace("  type: " & child.Attributes.GetNamedItem("type").Value, boolDebug, strDebugLocation)


                    Select Case child.Attributes.GetNamedItem("type").Value
                        Case "IP"
                            strFilterValue = Me.Context.Request.UserHostAddress
                        Case "Time"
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

    <WebMethod()> _
    Public Function GSGetAllJobList(ByVal strInput As String) As String

        Try

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                Dim ds As DataSet
                Dim dr As DataRow

                xml.Element("JALVIRIO").Add( _
                     New XElement("JobList"))

                blC.trace("  getGSJobList - UID: " & drUser("UID").ToString & " | CID: " & intCID, boolDebug, strDebugLocation)
                ds = da.JALVIRIOUser("getGSAllJobList", drUser("UID").ToString, intCID)

                For Each dr In ds.Tables(0).Rows

                    intJID = dr("JID").ToString

                    strGUID = Guid.NewGuid.ToString

                    xml.Element("JALVIRIO").Element("JobList").Add( _
                        New XElement("Job", _
                                New XAttribute("JID", intJID), _
                                New XAttribute("JobName", dr("JobName").ToString), _
                                New XAttribute("JTID", dr("JTID").ToString), _
                                New XAttribute("JobType", dr("JobType").ToString), _
                                 New XAttribute("LastRun", dr("LastRun").ToString), _
                                 New XAttribute("GUID", strGUID), _
                                   New XElement("Command", dr("Command").ToString)))

                    consoleBL.updGSStatus(drUser("UID").ToString, intJID, intCID, 1, strGUID, boolDebug, strDebugLocation)

                Next

                consoleBL.updGSStatus(drUser("UID").ToString, -4, intCID, 4, "getGSAllJobList", boolDebug, strDebugLocation)
            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSUpdateStatus(ByVal strInput As String) As String
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then

                AuthenticationSuccessXML()

                strConfirmReturn = consoleBL.updGSStatus_ParsedLog(drUser("UID").ToString, intJID, intCID, intJSID, strDistributionValue, strJobName, strProgFilesPath, strCommand, strLeftFolder, strRightFolder, strExitCode, strDeviceName, strStandardError, intLeftFiles, intLeftFolders, strLeftFreeSpace, intRightFiles, intRightFolders, strRightFreeSpace, intNumChanges, intNumConflicts, intNumErrors, boolDebug, strDebugLocation)

                xml.Element("JALVIRIO").Add( _
                     New XElement("UpdateGSStatus", _
                          New XAttribute("Status", "Success"), _
                           New XAttribute("Message", strConfirmReturn)))

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function RFGetSettings(ByVal strInput As String) As String

        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "RoboForm"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()


                xml.Element("JALVIRIO").Add( _
                     New XElement("Settings"))

                'add sections to Config
                xml.Element("JALVIRIO").Element("Settings").Add( _
                          New XElement("config", _
                            New XElement("PWComplexity", _
                                    New XAttribute("Total", "8"), _
                                    New XAttribute("Upper", "2"), _
                                    New XAttribute("Lower", "3"), _
                                    New XAttribute("Digit", "1"), _
                                    New XAttribute("Special", "0"), _
                                    New XAttribute("SpecialChars", "~!@#$%^*()_+"), _
                                    New XAttribute("ValidateNum", "4")), _
                            New XElement("FileLocation", "~\RF_Files\")))

                'add RF Jobs
                xml.Element("JALVIRIO").Element("Settings").Add( _
                        New XElement("RFJobs", _
                            New XElement("Job", _
                                   New XAttribute("Name", "Test"), _
                                    New XAttribute("Domain", "test.com"))))

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function RFGetFileList(ByVal strInput As String) As String
        Dim dt As DataTable
        Try
            strProductCheck = "RoboForm"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                dt = da.JALVIRIOUser("FileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)

                Dim dr As Object
                For Each dr In dt.Rows
                    xml.Element("JALVIRIO").Element("FileList").Add( _
                            New XElement("File", _
                                New XAttribute("FID", dr.Item("FID")), _
                                New XAttribute("FileName", dr.Item("Description")), _
                                New XAttribute("FileDate", dr.Item("FileDate"))))
                Next
            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function RFGetFile(ByVal strInput As String) As Byte()
        Dim dr As DataRow
        Dim dv As New DataView

        Try

            strProductCheck = "RoboForm"

            If LoadToolbox(strInput) = True Then
                If CanGetFile(da.JALVIRIOUser("FileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = True Then

                    dr = CType(da.RFFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)


                    LoadFile(blC.updateFolderName(blC.updateFolderName(drUser("RFDataPath").ToString) & dr("FilePath").ToString) & dr("FileName").ToString)

                    da.RFDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, , Date.Now, , , True)
                Else
                    FailedByte()
                End If

            Else
                retString = blC.nz(retString, "*** Authentication Failed (Unknown)")
                FailedByte()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            FailedByte()
        End Try

        blC.trace("returnValue: " & binFile.ToString, boolDebug, strDebugLocation)
        Return binFile

    End Function

    Private Function CanGetFile(ByVal dt As DataTable) As Boolean
        Dim dv As New DataView

        blC.trace(" CanGetFile - intFileID: " & intFileID & " | dt.Rows.Count: " & dt.Rows.Count, boolDebug, strDebugLocation)

        dv.Table = dt

        dv.RowFilter = "[FCID] = " & intFileID
        For Each drv As DataRowView In dv
            Return True
        Next
        retString = "*** File Revoked"
        Return False
    End Function

    <WebMethod()> _
    Public Function FCGetHistory(ByVal strInput As String) As String
        Dim dt As DataTable
        Try
            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                If CanGetFile(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = True Then

                    BuildFCFileList(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0))

                    dt = da.FCFile("History", intFileID, drCompany("CID").ToString).Tables(0)

                    Dim dr As Object
                    For Each dr In dt.Rows
                        xml.Element("JALVIRIO").Element("FileList").Element("File").Add( _
                                New XElement("History", _
                                    New XAttribute("UID", IIf(dr.Item("UID") = drUser("UID"), 0, dr.Item("UID"))), _
                                    New XAttribute("DisplayName", dr.Item("DisplayName")), _
                                    New XAttribute("DistributionDate", dr.Item("DistributionDate")), _
                                    New XAttribute("DTID", dr.Item("DTID")), _
                                    New XAttribute("DistributionType", dr.Item("DistributionType")), _
                                    New XAttribute("Device", dr.Item("Device")), _
                                    New XAttribute("DistributionValue", dr.Item("DistributionValue"))))
                    Next

                Else
                    'file revoked
                    xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Revoked")))

                End If

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCGetList(ByVal strInput As String) As String

        Try
            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                BuildFCFileList(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0))

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCGetCommand(ByVal strInput As String) As String
        Dim dr As DataRow

        Try

            Dim strPath As String
            Dim strFileDate As String
            Dim strSize As String
            Dim intUID As Integer

            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                'first check if the file is revoked. then check if it can be distributed
                If CanGetFile(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = True Then

                    dr = CType(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)

                    If blC.nz(dr("UID"), 0) = 0 Then

                        strPath = drCompany("RFServerFilePath").ToString & dr("FileName").ToString

                        strFileDate = ""
                        strSize = ""
                        If System.IO.File.Exists(strPath) Then
                            strFileDate = FileDateTime(strPath)
                            strSize = My.Computer.FileSystem.GetFileInfo(strPath).Length

                        End If

                        xml.Element("JALVIRIO").Add( _
                                New XElement("File", _
                                    New XAttribute("FID", dr("FCID")), _
                                    New XAttribute("FilePath", dr("FilePath")), _
                                    New XAttribute("FileName", dr("FileName")), _
                                    New XAttribute("FileDescription", dr("Description")), _
                                    New XAttribute("LastDistDate", dr("DistributionDate")), _
                                    New XAttribute("FTID", dr("FTID")), _
                                    New XAttribute("DefaultFile", dr("DefaultFile")), _
                                    New XAttribute("DataType", dr("DataType")), _
                                    New XAttribute("LatestFileDate", strFileDate), _
                                    New XAttribute("FileSize", strSize), _
                                    New XAttribute("Status", "Available")))

                        xml.Element("JALVIRIO").Element("File").Add( _
                                            New XElement("Available", _
                                                New XAttribute("Command", blC.nz(dr("FCCommand"), "")), _
                                                New XAttribute("NumRetry", blC.nz(dr("NumRetry"), 1))))

                        da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 1, strDeviceName, , )

                    Else

                        If blC.nz(dr("UID"), 0) = drUser("UID") Then
                            intUID = 0
                        Else
                            intUID = dr("UID")
                        End If
                        xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Locked")))
                        xml.Element("JALVIRIO").Element("File").Add( _
                                            New XElement("Locked", _
                                                New XAttribute("UID", intUID), _
                                                New XAttribute("UserName", blC.nz(dr("DisplayName"), "")), _
                                                New XAttribute("Device", blC.nz(dr("Device"), "")), _
                                                New XAttribute("DateTime", blC.nz(dr("DistributionDate"), ""))))

                    End If

                Else
                    'file revoked
                    xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Revoked")))

                End If

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCPutCommand(ByVal strInput As String) As String
        Dim dt As DataTable


        Try


            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                If CanGetFile(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = False Then

                    'file revoked
                    xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Revoked")))

                Else

                dt = da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0)

                BuildFCFileList(dt)

                If blC.nz(dt.Rows(0).Item("UID"), 0) = drUser("UID") Then

                    da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 2, strDeviceName, , )
                    If drCompany("BackupCount") > 0 Then
                        da.FCDistribution("INSERT", -1, intFileID, Date.Now, 1, strDeviceName, , "Automated Backup")
                    End If

                    xml.Element("JALVIRIO").Element("FileList").Element("File").Add( _
                          New XElement("CheckIn", _
                                    New XAttribute("Status", "Success")))

                    xml.Element("JALVIRIO").Element("FileList").Element("File").Add( _
                                            New XElement("Available", _
                                                New XAttribute("Command", blC.nz(dt.Rows(0).Item("FCCommand"), "")), _
                                                New XAttribute("NumRetry", blC.nz(dt.Rows(0).Item("NumRetry"), 1))))
                Else

                    xml.Element("JALVIRIO").Add( _
                     New XElement("CheckIn", _
                          New XAttribute("Status", "Failure"), _
                          New XAttribute("Message", "File not checked out to you")))

                End If

                End If

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCUndoCheckout(ByVal strInput As String) As String
        Dim dr As DataRow

        Try

            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                dr = CType(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)

                If blC.nz(dr("UID"), "0") = drUser("UID").ToString Then

                    da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 3, strDeviceName, , )

                    xml.Element("JALVIRIO").Add( _
                                        New XElement("UndoCheckOut", _
                                        New XAttribute("FID", dr("FCID")), _
                                        New XAttribute("FilePath", dr("FilePath")), _
                                        New XAttribute("FileName", dr("FileName")), _
                                        New XAttribute("FileDescription", dr("Description")), _
                                        New XAttribute("LastDistDate", dr("DistributionDate")), _
                                         New XAttribute("FTID", dr("FTID")), _
                                        New XAttribute("DefaultFile", dr("DefaultFile")), _
                                        New XAttribute("DataType", dr("DataType")), _
                                         New XAttribute("Status", "Success")))
                Else
                    'the user doesn't have the lock

                    xml.Element("JALVIRIO").Add( _
                     New XElement("UndoCheckOut", _
                          New XAttribute("Status", "Failure"), _
                          New XAttribute("Message", "File not checked out to you")))


                End If

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCGetCheckedOutList(ByVal strInput As String) As String

        Try
            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                BuildFCFileList(da.JALVIRIOUser("FCFileCheckedOutList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0))

            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function FCReportError(ByVal strInput As String) As String

        Try

            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 4, strDeviceName, , strDistributionValue)


            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    '--- End FC

    Private Sub BuildFCFileList(ByVal dtFiles As DataTable)
        Dim strPath As String
        Dim strFileDate As String
        Dim strSize As String
        Dim strFSID As String

        Dim dr As Object

        For Each dr In dtFiles.Rows

            If dr.Item("DataType") = 2 Then
                strPath = blC.updateFolderName(drCompany("RFServerFilePath").ToString & dr("FileName").ToString) & dr("DefaultFile")
            Else
                strPath = drCompany("RFServerFilePath").ToString & dr("FileName").ToString
            End If

            strFileDate = ""
            strSize = ""
            strFSID = 0

            Dim strFileStatus As String = "Unknown"

            If System.IO.File.Exists(strPath) Then

                strFileDate = FileDateTime(strPath)
                strSize = My.Computer.FileSystem.GetFileInfo(strPath).Length

                Select Case blC.nz(dr.Item("CheckedOut"), 0)

                    Case 0

                        strFSID = 1
                        strFileStatus = "File Unlocked"

                    Case drUser("UID")

                        strFSID = 2
                        strFileStatus = "File Locked by me"

                    Case Else
                        strFSID = 3
                        strFileStatus = "File Locked"

                End Select

            Else

                strFSID = 4
                strFileStatus = "Incomplete Record"

            End If
            xml.Element("JALVIRIO").Element("FileList").Add( _
                                New XElement("File", _
                                    New XAttribute("FID", dr.Item("FCID")), _
                                    New XAttribute("FilePath", dr.Item("FilePath")), _
                                    New XAttribute("FileName", dr("FileName")), _
                                    New XAttribute("FileDescription", dr.Item("Description")), _
                                    New XAttribute("LastDistDate", blC.nz(dr.Item("DistributionDate"), "")), _
                                    New XAttribute("FTID", dr.Item("FTID")), _
                                    New XAttribute("FileType", dr.Item("FileType")), _
                                     New XAttribute("DefaultFile", dr.Item("DefaultFile")), _
                                     New XAttribute("DataType", dr.Item("DataType")), _
                                     New XAttribute("FileExt", blC.nz(dr.Item("Extensions"), "")), _
                                     New XAttribute("LatestFileDate", strFileDate), _
                                     New XAttribute("FileSize", strSize), _
                                    New XAttribute("FSID", strFSID), _
                                     New XAttribute("FileStatus", strFileStatus)))

        Next
    End Sub

    Private Sub LoadFile(ByVal strFile As String)

        Try
            Dim bin As IO.BinaryReader = New BinaryReader(File.Open(strFile, FileMode.Open, FileAccess.Read))
            bin.BaseStream.Position = 0

            binFile = bin.ReadBytes(Convert.ToInt32(bin.BaseStream.Length))
            bin.Close()

        Catch ex As Exception
            retString = "*** Invalid FileID ( " & intFileID & " ): Can not load File"

            Dim i As Integer
            ReDim binFile(retString.Length - 1)
            For i = 0 To retString.Length - 1
                binFile(i) = Convert.ToByte(retString.ToCharArray()(i))
            Next
        End Try
    End Sub

    '---------------------------------------
    '--- Begin Messaging & Communication ---
    '---------------------------------------

    '-----------
    'Message List Functions
    '-----------

    <WebMethod()> _
    Public Function MsgGetUserList(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                xml.Element("JALVIRIO").Add( _
                              New XElement("UserList"))

                MsgUserList(da.JALVIRIOMessage("UserList", , , , , , , , , , , drUser("UID").ToString, intCID).Tables(0))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgGetFileUserList(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                xml.Element("JALVIRIO").Add( _
                              New XElement("UserList"))

                MsgUserList(da.JALVIRIOMessage("UserFileList", , , , , , intFileID, , , , , drUser("UID").ToString, intCID).Tables(0))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgGetUserNew(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()


                xml.Element("JALVIRIO").Add( _
                    New XElement("MsgList"))

                MsgList(da.JALVIRIOMessage("UserMessagesNew", , , , , , , , , , , drUser("UID").ToString).Tables(0))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgGetUser(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                xml.Element("JALVIRIO").Add( _
                    New XElement("MsgList"))

                MsgList(da.JALVIRIOMessage("UserMessages", , , , , , , , , , , drUser("UID").ToString).Tables(0))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgGetFC(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                xml.Element("JALVIRIO").Add( _
                    New XElement("MsgList"))

                MsgList(da.JALVIRIOMessage("FCMessages", , , , , , intFileID, , , , , drUser("UID").ToString).Tables(0))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgGet(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()


                xml.Element("JALVIRIO").Add( _
                    New XElement("MsgList"))

                MsgList(da.JALVIRIOMessage("SELECT", intMsgID, , , , , , , , , , drUser("UID").ToString).Tables(0))

                da.JALVIRIOMessage("Viewed", intMsgID, , , , , , , , , , drUser("UID").ToString)

                xml.Element("JALVIRIO").Add( _
                                  New XElement("Viewed", _
                                               New XAttribute("Status", "Success")))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgViewed(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                da.JALVIRIOMessage("Viewed", intMsgID, , , , , , , , , , drUser("UID").ToString)

                xml.Element("JALVIRIO").Add( _
                                  New XElement("Viewed", _
                                               New XAttribute("Status", "Success")))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function MsgUpdate(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()
                blC.trace(" da.JALVIRIOMessage: " & If(intMsgID = 0, "INSERT", "UPDATE") & " | ", boolDebug, strDebugLocation)
                da.JALVIRIOMessage(IIf(intMsgID = 0, "INSERT", "UPDATE"), intMsgID, intMsgTypeID, Date.Now(), strMsgSubject, strMsgBody, intFileID, drUser("UID").ToString, strTo, strCC, strBCC, drUser("UID").ToString)

                xml.Element("JALVIRIO").Add( _
                                  New XElement("UpdateMessage", _
                                               New XAttribute("Status", "Success")))

            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    Private Sub MsgList(ByVal dtMessages As DataTable)
        blC.trace(" MsgList - dtMessages.Rows.Count: " & dtMessages.Rows.Count.ToString, boolDebug, strDebugLocation)

        Dim dtMessagesRecipients As DataTable

        Dim drMessages As Object
        Dim drMessagesRecipients As Object

        For Each drMessages In dtMessages.Rows

            xml.Element("JALVIRIO").Element("MsgList").Add( _
                                New XElement("Msg", _
                                    New XAttribute("Sent", drMessages.Item("Sent")), _
                                    New XAttribute("MsgID", drMessages.Item("MsgID")), _
                                    New XAttribute("MsgTypeID", drMessages.Item("MsgTypeID")), _
                                    New XAttribute("MsgDate", drMessages.Item("MsgDate")), _
                                    New XAttribute("MsgSubject", drMessages.Item("MsgSubject")), _
                                    New XAttribute("MsgBody", drMessages.Item("MsgBody")), _
                                    New XAttribute("FCID", drMessages.Item("FCID"))))

            If dtMessages.Rows.Count = 1 Then
                dtMessagesRecipients = da.JALVIRIOMessage("MsgUser", drMessages.Item("MsgID")).Tables(0)

                For Each drMessagesRecipients In dtMessagesRecipients.Rows

                    xml.Element("JALVIRIO").Element("MsgList").Element("Msg").Add( _
                                New XElement("User", _
                                    New XAttribute("UserID", drMessagesRecipients.Item("UserID")), _
                                    New XAttribute("UserType", drMessagesRecipients.Item("UserType")), _
                                    New XAttribute("Viewed", drMessagesRecipients.Item("Viewed"))))

                Next

            End If
        Next

    End Sub

    Private Sub MsgUserList(ByVal dtUsers As DataTable)

        Dim dr As Object

        For Each dr In dtUsers.Rows

            xml.Element("JALVIRIO").Element("UserList").Add( _
                                New XElement("User", _
                                    New XAttribute("UID", dr.Item("UID")), _
                                    New XAttribute("UserName", dr.Item("UserName")), _
                                    New XAttribute("DisplayName", dr.Item("DisplayName")), _
                                    New XAttribute("Email", dr.Item("Email"))))

        Next

    End Sub

    '-------------------------
    '--- End RemoteManager ---
    '-------------------------

    <WebMethod()> _
    Public Function TBLogin(ByVal strInput As String) As String

        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                Dim xmlLicenses As XmlDocument
                Dim xmlNodeLicenses As XmlNodeList
                Dim licenseNode As XmlNode
                xmlLicenses = New XmlDocument
                xmlLicenses.Load(Server.MapPath("..\JALVIRIOConsoleLicense.xml"))
                xmlNodeLicenses = xmlLicenses.SelectNodes("JALVIRIO/Licenses/License")

                For Each licenseNode In xmlNodeLicenses
                    If licenseNode.Attributes.GetNamedItem("product").Value = "JALVIRIO Enterprise Managed Console" And licenseNode.Attributes.GetNamedItem("Company").Value = drCompany("CompanyName") Then


                        xml.Element("JALVIRIO").Add( _
                                New XElement("Licenses", _
                                    New XElement("License", _
                                     New XAttribute("product", licenseNode.Attributes.GetNamedItem("product").Value), _
                                        New XAttribute("Company", licenseNode.Attributes.GetNamedItem("Company").Value), _
                                        New XElement("Signature", licenseNode.ChildNodes.Item(0).InnerText))))

                        Exit For

                    End If
                Next
            Else
                AuthenticationFailedXML()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    Private Function AuthenticateCompany(ByVal ProductCheck As String) As Boolean
        Dim boolAuth As Boolean = False
        Dim dt As New DataTable

        blC.trace(" AuthenticateCompany - CID: " & intCID, boolDebug, strDebugLocation)
        dt = da.JALVIRIOCompany("SELECT", intCID).Tables(0)

        If dt.Rows.Count > 0 Then
            drCompany = dt.Rows(0)

            If consoleBL.RunCompany(ProductCheck, intCID, blC.nz(drCompany("CompanyName").ToString, ""), Server.MapPath("..\JALVIRIOConsoleLicense.xml"), boolDebug, strDebugLocation) = True Then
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

    Private Function AuthenticateUser() As Boolean
        Dim boolAuth As Boolean = False
        Dim dt As New DataTable

        blC.trace(" AuthenticateUser - CID: " & intCID & " | UserName: " & strUserName & " | Password: " & blC.obfuscatePassword(strPassword) & " | Company ATID: " & intATID, boolDebug, strDebugLocation)

        intATID = drCompany("ATID").ToString

        dt = da.JALVIRIOUser("SELECT", , intCID, strUserName).Tables(0)
        'get user
        If dt.Rows.Count > 0 Then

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

        dt = New DataTable

        blC.trace("  Auth ATID: " & intATID, boolDebug, strDebugLocation)

        Select Case intATID
            Case 1, 3 '- User in Database

                blC.trace("  da.JALVIRIOUser - Action: Authenticate", boolDebug, strDebugLocation)
                dt = da.JALVIRIOUser("Authenticate", , intCID, strUserName, , , , , , strPassword).Tables(0)

            Case 2

                '- User in Active Directory
                blC.trace("  mp.ValidateUser | UserName@Domain: " & strUserName & "@" & drCompany("DomainName").ToString, boolDebug, strDebugLocation)

                If System.Web.Security.Membership.Providers("MembershipProvider").ValidateUser(strUserName & "@" & drCompany("DomainName").ToString, strPassword) Then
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

    Public Function GetLastGSAuthStatus(ByVal intUID As Integer, ByVal intCID As Integer) As Boolean
        Dim boolReturn As Boolean = True

        Dim dt As DataTable

        dt = da.JALVIRIOUser("Status", intUID, intCID).Tables(0)

        If Left(dt.Rows(0)("GSStatus").ToString, 3) = "***" Then
            boolReturn = False
        End If

        Return boolReturn
    End Function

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

    Private Sub AuthenticationSuccessXML()

        xml = New XDocument(xDec, New XElement("JALVIRIO"))
        xml.Element("JALVIRIO").Add( _
                                New XElement("Authentication", _
                                             New XAttribute("Authenticated", 1), New XAttribute("ATID", intATID)))
    End Sub

    Private Sub AuthenticationFailedXML()
        Dim dtUser As DataSet
        Dim intUID As Integer
        Dim GSStatus As String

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
    End Sub
    Private Sub FailedByte()
        Dim i As Integer
        ReDim binFile(retString.Length - 1)
        For i = 0 To retString.Length - 1
            binFile(i) = Convert.ToByte(retString.ToCharArray()(i))
        Next
    End Sub
    <WebMethod()> _
    Public Function TestGetADUsers(ByVal strInput As String) As String

        Dim jalvirio As New CALRAZO.BL

        If jalvirio.LoadUsersFromAD(Server.MapPath("..\JALVIRIOConsoleLicense.xml"), System.Web.HttpRuntime.AppDomainAppPath & "\\Web.config", boolDebug, strDebugLocation) = True Then
            Return "AD Loaded"
        Else
            Return "AD Auth Failed"
        End If
    End Function


    <WebMethod()> _
    Public Function TestKerberos(ByVal a As Long, ByVal b As Long) As Long
        Dim longReturn As Long
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("TestKerberos - a: " & a & " b: " & b, boolDebug, strDebugLocation)

        If ValidateToken() = True Then
            blC.trace(" ValidateToken: true", boolDebug, strDebugLocation)
            longReturn = a + b
        Else
            blC.trace(" ValidateToken: false", boolDebug, strDebugLocation)
            longReturn = Long.MinValue
        End If

        blC.trace(" longReturn: " & longReturn, boolDebug, strDebugLocation)
        Return longReturn
    End Function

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
            Throw
        End Try

        blC.trace("  boolReturn: " & boolReturn, boolDebug, strDebugLocation)
        Return boolReturn
    End Function
End Class
