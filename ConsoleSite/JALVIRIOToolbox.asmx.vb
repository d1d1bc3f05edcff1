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

''' <summary>
''' Most web methods here follow one pattern. Each sets strProductCheck and passes the raw input
''' string to LoadToolbox. When LoadToolbox returns True, the method calls AuthenticationSuccessXML
''' and adds result elements under the JALVIRIO element of the inherited xml document. When it
''' returns False, or when an exception occurs, it calls AuthenticationFailedXML; an exception first
''' stores "*** Failed (message)" in retString. The method then traces xml and returns it as a
''' string. The helpers read and write shared inherited fields such as drUser, drCompany, intCID,
''' intFileID, xml, retString and binFile.
''' </summary>
<System.Web.Services.WebService(Namespace:="http://segconsole.example/")> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<ToolboxItem(False)> _
<System.Web.Script.Services.ScriptService()> _
Public Class JALVIRIOToolbox
    Inherits GalraTroConsole

    '--- Begin FC

    <WebMethod()> _
    Public Function GSAuthenticate(ByVal strInput As String) As String

        ' Returns only the authentication envelope: success or failure XML with no payload element
        ' added.
        Try

            ' Assigned before LoadToolbox in every handler that calls it, so the load for this
            ' request sees this method's product value.
            strProductCheck = "GalraTro"

            ' Comparing with True is the only success test, so any False result goes to the
            ' failure envelope.
            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
            Else
                AuthenticationFailedXML()
            End If

        Catch ex As Exception
            ' retString is set before AuthenticationFailedXML runs, so the exception text is in
            ' place when the failure XML is built.
            retString = "*** Failed (" & ex.Message & ")"
            AuthenticationFailedXML()
        End Try

        ' Tracing happens after the Try block, so the logged value is exactly the string returned
        ' on the next line, whichever branch ran.
        blC.trace("returnValue: " & xml.ToString, boolDebug, strDebugLocation)
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSNewUserSetup(ByVal strInput As String) As String
        ' Holds the status text from the business layer. The later steps branch on its exact
        ' wording.
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            ' Passes False as the second LoadToolbox argument. Setup continues only when the
            ' loaded input left strPassword empty; a request that already carries a password gets
            ' the authentication-failed envelope.
            If LoadToolbox(strInput, False) = True And strPassword = "" Then

                AuthenticationSuccessXML()
                ' On success newUserSetup returns a fixed prefix followed by the generated
                ' password. Any other text is treated as a failure in the Else branch below.
                strConfirmReturn = consoleBL.newUserSetup(drUser("UID").ToString, intCID, strDeviceName, boolSendEmail, boolDebug, strDebugLocation)
                ' The prefix "newUserSetup Started - Password: " is 33 characters long. For a
                ' return of that prefix followed by "Ab3", Left(…, 33) matches and Mid(…, 34)
                ' gives "Ab3", which is stored in strPassword.
                If Left(strConfirmReturn, Len("newUserSetup Started - Password: ")) = "newUserSetup Started - Password: " Then
                    strPassword = Mid(strConfirmReturn, Len("newUserSetup Started - Password: ") + 1)


                    ' With boolSendEmail set, the password is returned at once without confirming
                    ' the user. Otherwise ConfirmUser runs immediately with the new password.
                    If boolSendEmail = True Then
                        xml.Element("JALVIRIO").Add( _
                                New XElement("newUserSetup", _
                                     New XAttribute("Status", "Success"), _
                                     New XAttribute("ATID", intATID), _
                                     New XAttribute("Password", strPassword)))


                    Else
                        ' Confirms with the class fields strUserName and the password just
                        ' extracted, passing an empty string as the fifth argument.
                        strConfirmReturn = consoleBL.ConfirmUser(drUser("UID").ToString, intCID, strUserName, strPassword, "", boolDebug, strDebugLocation)

                        ' This branch requires the exact text "ConfirmUser Complete".
                        ' GSConfirmUser accepts any reply that starts with "ConfirmUser".
                        If strConfirmReturn = "ConfirmUser Complete" Then
                            xml.Element("JALVIRIO").Add( _
                                     New XElement("newUserSetup", _
                                          New XAttribute("Status", "Success"), _
                                          New XAttribute("ATID", intATID), _
                                          New XAttribute("Password", strPassword)))
                        Else
                            ' The Failed element carries only a message, with no ATID or Password
                            ' attribute.
                            xml.Element("JALVIRIO").Add( _
                                               New XElement("newUserSetup", _
                                                    New XAttribute("Status", "Failed"), _
                                                    New XAttribute("Message", "ConfirmUser Failed")))
                        End If
                    End If

                Else
                    ' Reached when the reply lacks the password prefix, so no password was
                    ' extracted and strPassword is still empty.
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
        ' The returned string is not masked. On success it carries the plain password in the
        ' Password attribute.
        Return xml.ToString

    End Function

    <WebMethod()> _
    Public Function GSConfirmUser(ByVal strInput As String) As String
        Dim strConfirmReturn As String = ""
        Try 'the responsibility of the end point to make sure the client is notified of updates/new versions when available

            strProductCheck = "GalraTro"

            ' Unlike GSNewUserSetup, this uses the one-argument LoadToolbox and does not require
            ' strPassword to be empty.
            If LoadToolbox(strInput) = True Then

                AuthenticationSuccessXML()
                ' The credentials come from class fields strUserName and strPassword, none of
                ' which are assigned in this method.
                strConfirmReturn = consoleBL.ConfirmUser(drUser("UID").ToString, intCID, strUserName, strPassword, "", boolDebug, strDebugLocation)


                ' A prefix test, so any reply that begins with "ConfirmUser" counts as success.
                ' "ConfirmUser Complete" is one such reply; anything else is reported as Failed
                ' without its text.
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

            ' Passes True as LoadToolbox's second argument, where GSNewUserSetup passes False and
            ' the other handlers use the one-argument form.
            If LoadToolbox(strInput, True) = True Then

                ' The status update that follows records job id -1 and status code 5 with the text
                ' "InvalidConfig - " plus the device name. A device named PC01 gives
                ' "InvalidConfig - PC01".
                AuthenticationSuccessXML()
                'Log the User Status as InvalidGSConfig

                strConfirmReturn = consoleBL.updGSStatus(drUser("UID").ToString, -1, intCID, 5, "InvalidConfig - " & strDeviceName, boolDebug, strDebugLocation)

                ' Status is always Success once updGSStatus returns. Its reply text is passed
                ' through unchanged as Message; an exception there goes to the Catch instead.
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

        ' Builds the job list for the caller. Each row from the getGSJobList query that passes
        ' ProccessFilter becomes a Job element with a new GUID, and that GUID is recorded as a
        ' status update for the job. A single summary status update follows.
        Try

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                Dim intJID As Integer
                Dim strFilter As String

                Dim ds As DataSet
                Dim dr As DataRow

                ' JobList is created before the query runs, so a user with no jobs still gets an
                ' empty JobList element.
                xml.Element("JALVIRIO").Add( _
                     New XElement("JobList"))

                blC.trace("  getGSJobList - UID: " & drUser("UID").ToString & " | CID: " & intCID & " | Interval: " & intInterval, boolDebug, strDebugLocation)
                ' da.JALVIRIOUser takes many positional optional arguments. intInterval and
                ' boolFirstRun must stay in their exact slots, or the query receives them as other
                ' parameters.
                ds = da.JALVIRIOUser("getGSJobList", drUser("UID").ToString, intCID, , , , , , , , , , , , , , , , , , intInterval, , , boolFirstRun)

                For Each dr In ds.Tables(0).Rows

                    ' JID is read through ToString and converted implicitly back to Integer for
                    ' the local intJID.
                    intJID = dr("JID").ToString
                    strFilter = dr("Filter").ToString

                    ' Rows whose Filter text fails ProccessFilter are left out of the response and
                    ' get no status update.
                    If ProccessFilter(dr("Filter").ToString) = True Then

                        ' A fresh GUID is made for each included job and kept in the inherited
                        ' strGUID field. The same value goes into the Job element and into the
                        ' status row below.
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

                        ' Records status code 1 against this job with its GUID. Only jobs actually
                        ' sent to the client get this row.
                        consoleBL.updGSStatus(drUser("UID").ToString, intJID, intCID, 1, strGUID, boolDebug, strDebugLocation)

                    End If
                Next

                ' After the loop, one summary update with job id -4, status code 4 and the method
                ' name is written. It runs even when no rows were returned or all rows were
                ' filtered out.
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

    <WebMethod()> _
    Public Function GSGetAllJobList(ByVal strInput As String) As String

        ' Lists every job from the getGSAllJobList query with no filter. Each job gets a new GUID
        ' and a status-code-1 record, followed by the same style of summary update as
        ' GSGetJobList.
        Try

            strProductCheck = "GalraTro"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                Dim ds As DataSet
                Dim dr As DataRow

                xml.Element("JALVIRIO").Add( _
                     New XElement("JobList"))

                blC.trace("  getGSJobList - UID: " & drUser("UID").ToString & " | CID: " & intCID, boolDebug, strDebugLocation)
                ' No interval or first-run arguments are passed here, unlike getGSJobList.
                ds = da.JALVIRIOUser("getGSAllJobList", drUser("UID").ToString, intCID)

                For Each dr In ds.Tables(0).Rows

                    ' No local intJID is declared in this method, so this assigns the inherited
                    ' field. After the loop it holds the last row's job id.
                    intJID = dr("JID").ToString

                    strGUID = Guid.NewGuid.ToString

                    ' Unlike GSGetJobList, this adds JobType and LastRun and omits RunMin and
                    ' NumRetry.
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

                ' The summary update uses the same -4 job id and status code 4, with this query's
                ' name as the text.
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

                ' Every value passed here comes from class fields that this method never assigns.
                ' The argument order must match updGSStatus_ParsedLog exactly, since most
                ' arguments share String or Integer types and a swap would not be caught at
                ' compile time.
                strConfirmReturn = consoleBL.updGSStatus_ParsedLog(drUser("UID").ToString, intJID, intCID, intJSID, strDistributionValue, strJobName, strProgFilesPath, strCommand, strLeftFolder, strRightFolder, strExitCode, strDeviceName, strStandardError, intLeftFiles, intLeftFolders, strLeftFreeSpace, intRightFiles, intRightFolders, strRightFreeSpace, intNumChanges, intNumConflicts, intNumErrors, boolDebug, strDebugLocation)

                ' Status is Success whenever the business call returns; its reply text goes back
                ' as Message.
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

            ' This handler and the two file handlers below share one product value, which differs
            ' from the job handlers' value.
            strProductCheck = "RoboForm"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()


                ' The settings are built entirely in code. The password rules are total 8, upper
                ' 2, lower 3, digit 1, special 0, the listed special characters and ValidateNum 4;
                ' there is also a fixed FileLocation and one sample job. None of these depend on
                ' the user or company loaded.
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

                ' Filters by drCompany("CID") rather than intCID. It uses the same "FileList"
                ' query that RFGetFile checks access against, so listing and downloading draw on
                ' one source.
                dt = da.JALVIRIOUser("FileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)

                ' dr is typed Object, so the Item calls below are late bound. A missing column
                ' fails only at run time and ends in the Catch.
                Dim dr As Object
                For Each dr In dt.Rows
                    ' The row's Description column is sent as the FileName attribute.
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
        ' Returns file bytes rather than XML. On any failure, binFile instead holds the bytes of
        ' the retString message, written by FailedByte or by LoadFile.
        Dim dr As DataRow
        Dim dv As New DataView

        Try

            strProductCheck = "RoboForm"

            If LoadToolbox(strInput) = True Then
                ' The access check comes first. If the file id is not in the user's FileList,
                ' CanGetFile sets retString to "*** File Revoked", and FailedByte returns that
                ' text as bytes.
                If CanGetFile(da.JALVIRIOUser("FileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = True Then

                    ' Rows(0) throws when the file id has no record for this company. The Catch
                    ' then turns the exception text into the failure bytes.
                    dr = CType(da.RFFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)


                    ' The path is built from three parts. The user's RFDataPath goes through
                    ' updateFolderName, FilePath is appended and the result goes through
                    ' updateFolderName again, then FileName is appended.
                    LoadFile(blC.updateFolderName(blC.updateFolderName(drUser("RFDataPath").ToString) & dr("FilePath").ToString) & dr("FileName").ToString)

                    ' LoadFile catches its own read errors, so this distribution row is inserted
                    ' whether binFile holds the file or the error text. Date.Now fills both date
                    ' slots.
                    da.RFDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, , Date.Now, , , True)
                Else
                    FailedByte()
                End If

            Else
                ' blC.nz picks between the retString left after LoadToolbox and a fixed
                ' authentication message, and FailedByte then encodes the result.
                retString = blC.nz(retString, "*** Authentication Failed (Unknown)")
                FailedByte()
            End If
        Catch ex As Exception
            retString = "*** Failed (" & ex.Message & ")"
            FailedByte()
        End Try

        ' ToString on a Byte array gives its type name, so the trace records no file content.
        blC.trace("returnValue: " & binFile.ToString, boolDebug, strDebugLocation)
        ' Callers can only tell failure from file data by the content. The failure texts set in
        ' this class begin with "***".
        Return binFile

    End Function

    ''' <summary>
    ''' Answers whether intFileID appears in the given list table. It filters a DataView on the id
    ''' column and reports whether any row survives; on a miss it also leaves a revocation message
    ''' in retString.
    ''' </summary>
    Private Function CanGetFile(ByVal dt As DataTable) As Boolean
        Dim dv As New DataView

        ' Traced before filtering so the log shows the id and row count even when the filter finds
        ' nothing.
        blC.trace(" CanGetFile - intFileID: " & intFileID & " | dt.Rows.Count: " & dt.Rows.Count, boolDebug, strDebugLocation)

        dv.Table = dt

        ' Tables that contain an FCID column are filtered on FCID, otherwise on FID. With
        ' intFileID 42 and an FCID column present, the filter is "[FCID] = 42".
        dv.RowFilter = "[" & IIf(dt.Columns.Contains("FCID"), "FCID", "FID") & "] = " & intFileID
        ' The loop returns on the first row it sees, so it only tests whether the filtered view is
        ' non-empty.
        For Each drv As DataRowView In dv
            Return True
        Next
        ' retString is changed only on the False path. A True result leaves any earlier retString
        ' untouched.
        retString = "*** File Revoked"
        Return False
    End Function

    <WebMethod()> _
    Public Function FCGetHistory(ByVal strInput As String) As String
        Dim dt As DataTable
        ' Sends the selected file's list entry plus its distribution history, or a Revoked status
        ' when the file is not in the user's FC list.
        Try
            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()
                ' FileList is added before the access check. A revoked response therefore has an
                ' empty FileList and a separate File element with Status Revoked directly under
                ' the root.
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                If CanGetFile(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = True Then

                    ' BuildFCFileList receives only the selected file's rows. The History elements
                    ' below attach to the first File element under FileList, so they belong to
                    ' that file.
                    BuildFCFileList(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0))

                    dt = da.FCFile("History", intFileID, drCompany("CID").ToString).Tables(0)

                    Dim dr As Object
                    For Each dr In dt.Rows
                        ' History entries made by the calling user carry UID 0. With a current UID
                        ' of 15, a row with UID 15 shows 0 and a row with UID 22 shows 22.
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
            ' Returns the caller's FC file list via BuildFCFileList from the same "FCFileList"
            ' query that the access checks use.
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

        ' The reply takes one of three forms. A file with no lock holder returns full details with
        ' Available status and records a distribution. A locked file returns the lock holder's
        ' details. A file not in the user's list returns Revoked.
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

                    ' This runs only after CanGetFile confirmed the id is in the user's list.
                    ' Rows(0) still throws if FCFile returns no row, and that ends in the Catch.
                    dr = CType(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)

                    ' A null or zero UID on the file row means no lock holder. Any other UID sends
                    ' the request to the Locked branch.
                    If blC.nz(dr("UID"), 0) = 0 Then

                        ' The path is the company server folder followed directly by FileName,
                        ' with no folder-name adjustment.
                        strPath = drCompany("RFServerFilePath").ToString & dr("FileName").ToString

                        strFileDate = ""
                        strSize = ""
                        ' When the file is absent on disk, LatestFileDate and FileSize are sent as
                        ' empty strings rather than failing.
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

                        ' Null FCCommand becomes an empty Command and null NumRetry becomes 1.
                        xml.Element("JALVIRIO").Element("File").Add( _
                                            New XElement("Available", _
                                                New XAttribute("Command", blC.nz(dr("FCCommand"), "")), _
                                                New XAttribute("NumRetry", blC.nz(dr("NumRetry"), 1))))

                        ' Records a type 1 distribution row for this user and device after the
                        ' Available reply has been built.
                        da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 1, strDeviceName, , )

                    Else

                        ' The lock holder is reported as UID 0 when it is the caller, matching the
                        ' convention in FCGetHistory.
                        If blC.nz(dr("UID"), 0) = drUser("UID") Then
                            intUID = 0
                        Else
                            intUID = dr("UID")
                        End If
                        xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Locked")))
                        ' DisplayName, Device and DistributionDate fall back to empty strings when
                        ' null.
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
                ' FileList is created before the access check, so a revoked reply also contains an
                ' empty FileList.
                xml.Element("JALVIRIO").Add( _
                               New XElement("FileList"))

                If CanGetFile(da.JALVIRIOUser("FCFileList", drUser("UID").ToString, (drCompany("CID").ToString)).Tables(0)) = False Then

                    'file revoked
                    xml.Element("JALVIRIO").Add( _
                                            New XElement("File", _
                                        New XAttribute("Status", "Revoked")))

                Else

                ' BuildFCFileList adds the File element under FileList that the CheckIn and
                ' Available elements below attach to.
                dt = da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0)

                BuildFCFileList(dt)

                ' Check-in needs the file's UID to equal the caller's. A null UID counts as 0, so
                ' a file nobody holds is refused with the failure message.
                If blC.nz(dt.Rows(0).Item("UID"), 0) = drUser("UID") Then

                    ' Records a type 2 row for this user and device.
                    da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 2, strDeviceName, , )
                    ' When the company's BackupCount is above zero, a second row is written with
                    ' user -1, type 1 and the value "Automated Backup".
                    If drCompany("BackupCount") > 0 Then
                        da.FCDistribution("INSERT", -1, intFileID, Date.Now, 1, strDeviceName, , "Automated Backup")
                    End If

                    xml.Element("JALVIRIO").Element("FileList").Element("File").Add( _
                          New XElement("CheckIn", _
                                    New XAttribute("Status", "Success")))

                    ' Null FCCommand and NumRetry default to an empty string and 1, as in
                    ' FCGetCommand.
                    xml.Element("JALVIRIO").Element("FileList").Element("File").Add( _
                                            New XElement("Available", _
                                                New XAttribute("Command", blC.nz(dt.Rows(0).Item("FCCommand"), "")), _
                                                New XAttribute("NumRetry", blC.nz(dt.Rows(0).Item("NumRetry"), 1))))
                Else

                    ' The failure element goes directly under the root, not inside the File
                    ' element added by BuildFCFileList.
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

        ' Releases the caller's lock on intFileID by writing a type 3 distribution row, but only
        ' when the file row names the caller as holder.
        Try

            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                ' Rows(0) throws for an unknown file id, and the Catch turns that into the failure
                ' envelope.
                dr = CType(da.FCFile("SELECT", intFileID, drCompany("CID").ToString).Tables(0).Rows(0), System.Data.DataRow)

                ' Compared as strings. A null UID becomes "0", which never equals a loaded user's
                ' UID string.
                If blC.nz(dr("UID"), "0") = drUser("UID").ToString Then

                    da.FCDistribution("INSERT", drUser("UID").ToString, intFileID, Date.Now, 3, strDeviceName, , )

                    ' The attributes come from the row read before the insert, so values such as
                    ' LastDistDate reflect the state before the undo.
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
            ' Same shape as FCGetList but drawn from the "FCFileCheckedOutList" query.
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

        ' Logs a client-reported problem for intFileID and replies with only the authentication
        ' envelope.
        Try

            strProductCheck = "FileCollaboration"

            If LoadToolbox(strInput) = True Then
                AuthenticationSuccessXML()

                ' Writes a type 4 row with strDistributionValue as its value. Nothing is added to
                ' the XML, so success is signalled only by the envelope.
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
        ' BuildFCFileList turns each file row into a File element under the existing FileList
        ' element. It checks disk presence and lock state to fill FSID and FileStatus. The caller
        ' must have added FileList first, or the Add call fails on a null element.
        Dim strPath As String
        Dim strFileDate As String
        Dim strSize As String
        Dim strFSID As String

        Dim dr As Object

        ' Each row must have DataType, FileName, DefaultFile, CheckedOut, FCID, FilePath,
        ' Description, DistributionDate, FTID, FileType and Extensions. A missing column throws
        ' into the calling web method's Catch.
        For Each dr In dtFiles.Rows

            ' For DataType 2, the server path plus FileName goes through updateFolderName and
            ' DefaultFile is appended. Every other type uses the server path plus FileName as is.
            If dr.Item("DataType") = 2 Then
                strPath = blC.updateFolderName(drCompany("RFServerFilePath").ToString & dr("FileName").ToString) & dr("DefaultFile")
            Else
                strPath = drCompany("RFServerFilePath").ToString & dr("FileName").ToString
            End If

            ' These are reset for each row so a missing file never carries over the date, size or
            ' status of the row before it.
            strFileDate = ""
            strSize = ""
            ' strFSID is a String holding a numeric code, so the assignments below store "0"
            ' through "4".
            strFSID = 0

            Dim strFileStatus As String = "Unknown"

            If System.IO.File.Exists(strPath) Then

                strFileDate = FileDateTime(strPath)
                strSize = My.Computer.FileSystem.GetFileInfo(strPath).Length

                ' A null CheckedOut counts as 0. Case 0 is tested before the caller's UID, so FSID
                ' 1 means unlocked, 2 locked by the caller, 3 locked by someone else.
                Select Case blC.nz(dr.Item("CheckedOut"), 0)

                    Case 0

                        strFSID = 1
                        strFileStatus = "File Unlocked"

                    ' The Case value is read from drUser at run time and compared with the
                    ' CheckedOut value.
                    Case drUser("UID")

                        strFSID = 2
                        strFileStatus = "File Locked by me"

                    Case Else
                        strFSID = 3
                        strFileStatus = "File Locked"

                End Select

            Else

                ' A file missing on disk gets FSID 4 whatever its lock state, and its date and
                ' size stay empty.
                strFSID = 4
                strFileStatus = "Incomplete Record"

            End If
            ' The Add targets the first FileList element under the root.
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

    ''' <summary>
    ''' LoadFile reads the whole file into binFile. On any error it instead fills binFile with an
    ''' error message built from intFileID, so it never throws to its caller.
    ''' </summary>
    Private Sub LoadFile(ByVal strFile As String)

        Try
            ' The file is opened read-only.
            Dim bin As IO.BinaryReader = New BinaryReader(File.Open(strFile, FileMode.Open, FileAccess.Read))
            bin.BaseStream.Position = 0

            ' Convert.ToInt32 throws OverflowException for lengths above Int32.MaxValue, which the
            ' Catch turns into the error bytes.
            binFile = bin.ReadBytes(Convert.ToInt32(bin.BaseStream.Length))
            bin.Close()

        Catch ex As Exception
            ' The message names the requested id, for example "*** Invalid FileID ( 7 ): Can not
            ' load File" for id 7.
            retString = "*** Invalid FileID ( " & intFileID & " ): Can not load File"

            Dim i As Integer
            ' ReDim takes an upper bound, so Length - 1 gives exactly one byte per character.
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

            ' This handler and the other message methods below use one product value for
            ' LoadToolbox.
            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                xml.Element("JALVIRIO").Add( _
                              New XElement("UserList"))

                ' Positional arguments matter: the caller's UID goes in the twelfth slot and
                ' intCID in the thirteenth.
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

                ' intFileID goes in the seventh slot to list users tied to that file.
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

                ' Asks for "UserMessagesNew" by user only. MsgGetUser asks for "UserMessages", and
                ' neither passes intCID.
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

                ' Selects messages by intFileID in the seventh slot.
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

                ' Selecting by intMsgID gives at most one row, which is the case in which MsgList
                ' also adds recipients.
                MsgList(da.JALVIRIOMessage("SELECT", intMsgID, , , , , , , , , , drUser("UID").ToString).Tables(0))

                ' The message is marked viewed only after it was read, so the returned Viewed
                ' values show the state before this call.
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

                ' Marks intMsgID viewed for the caller without returning the message.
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
                ' intMsgID 0 inserts a new message and any other value updates that id. The
                ' caller's UID is passed both as sender and as the final argument.
                da.JALVIRIOMessage(IIf(intMsgID = 0, "INSERT", "UPDATE"), intMsgID, intMsgTypeID, Date.Now(), strMsgSubject, strMsgBody, intFileID, drUser("UID").ToString, strTo, strCC, strBCC, drUser("UID").ToString)

                ' Success is reported once the call returns. Database errors reach the Catch
                ' instead.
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

    ''' <summary>
    ''' MsgList adds a Msg element for each row. When exactly one message is listed, it also adds
    ''' that message's recipients.
    ''' </summary>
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

            ' Recipients are added only for a single row. Element("Msg") then finds the only Msg
            ' element; with two or more rows, no User elements are added.
            If dtMessages.Rows.Count = 1 Then
                ' One extra query per listed message. Because of the Count test above, it runs at
                ' most once per call.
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

            ' Each row must have UID, UserName, DisplayName and Email, or the late-bound Item call
            ' throws.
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

        ' Returns the signature from the license file entry whose product and Company attributes
        ' match the caller's company, inside the success envelope.
        Try

            strProductCheck = "Toolbox"

            If LoadToolbox(strInput) Then

                AuthenticationSuccessXML()

                Dim xmlLicenses As XmlDocument
                Dim xmlNodeLicenses As XmlNodeList
                Dim licenseNode As XmlNode
                xmlLicenses = New XmlDocument
                ' The license file is resolved one folder above the request path. A load failure
                ' goes to the Catch and yields the failure envelope.
                xmlLicenses.Load(Server.MapPath("..\JALVIRIOConsoleLicense.xml"))
                xmlNodeLicenses = xmlLicenses.SelectNodes("JALVIRIO/Licenses/License")

                For Each licenseNode In xmlNodeLicenses
                    ' GetNamedItem returns Nothing for a missing attribute. A License node without
                    ' product or Company then throws, and the whole call returns the failure
                    ' envelope.
                    If licenseNode.Attributes.GetNamedItem("product").Value = "JALVIRIO Enterprise Managed Console" And licenseNode.Attributes.GetNamedItem("Company").Value = drCompany("CompanyName") Then


                        ' Signature is the InnerText of the node's first child, so that child must
                        ' be the signature element.
                        xml.Element("JALVIRIO").Add( _
                                New XElement("Licenses", _
                                    New XElement("License", _
                                     New XAttribute("product", licenseNode.Attributes.GetNamedItem("product").Value), _
                                        New XAttribute("Company", licenseNode.Attributes.GetNamedItem("Company").Value), _
                                        New XElement("Signature", licenseNode.ChildNodes.Item(0).InnerText))))

                        ' Only the first matching license is returned. With no match, the reply is
                        ' a success envelope with no Licenses element.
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

    ''' <summary>
    ''' FailedByte writes retString into binFile one byte per character. RFGetFile uses this to send
    ''' error text in place of file data.
    ''' </summary>
    Private Sub FailedByte()
        Dim i As Integer
        ' An empty retString gives ReDim binFile(-1), a zero-length array, and the loop does not
        ' run.
        ReDim binFile(retString.Length - 1)
        For i = 0 To retString.Length - 1
            ' Convert.ToByte on a Char accepts only code points up to 255.
            binFile(i) = Convert.ToByte(retString.ToCharArray()(i))
        Next
    End Sub
    <WebMethod()> _
    Public Function TestGetADUsers(ByVal strInput As String) As String

        ' Neither LoadToolbox nor strProductCheck is used here. The reply is plain text, not XML.
        Dim jalvirio As New CALRAZO.BL

        ' Passes the license file path and the application's Web.config path to LoadUsersFromAD
        ' and maps its Boolean to one of two fixed strings.
        If jalvirio.LoadUsersFromAD(Server.MapPath("..\JALVIRIOConsoleLicense.xml"), System.Web.HttpRuntime.AppDomainAppPath & "\\Web.config", boolDebug, strDebugLocation) = True Then
            Return "AD Loaded"
        Else
            Return "AD Auth Failed"
        End If
    End Function


    <WebMethod()> _
    Public Function TestKerberos(ByVal a As Long, ByVal b As Long) As Long
        ' Adds the two inputs only when ValidateToken succeeds. Otherwise it returns Long.MinValue
        ' as the failure value.
        Dim longReturn As Long
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("TestKerberos - a: " & a & " b: " & b, boolDebug, strDebugLocation)

        ' With a valid token, a = 2 and b = 3 return 5. An invalid token returns Long.MinValue
        ' regardless of the inputs.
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

End Class
