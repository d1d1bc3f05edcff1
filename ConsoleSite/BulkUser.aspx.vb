' Handles a bulk user upload: the posted CSV is saved into the company's server folder, read line
' by line, and each line is checked against the database and against earlier lines before anything
' is written. Parsed users and the groups they name are collected in two in-memory DataTables
' keyed by user name and group name, while problems pile up as HTML fragments in strFileErr. Only
' when the whole file passes, including the license count check, are unsaved groups written and
' then each user, so group names can be turned into group IDs. The page field strErr carries the
' outcome into the Finally block, which picks the validator or the result label.
Imports System.IO
Imports System.Data
Imports System.Configuration

Imports BL

Imports System.Web.HttpServerUtility
Imports Microsoft.VisualBasic.FileIO

Public Partial Class Admin_BulkUser
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Dim blC As New JALVIRIOCommon
    Dim bl As New JALVIRIOConsoleBL
    ''' <summary>
    ''' Set only when something failed; the Finally block reads it to choose between showing the
    ''' validator message and the result label.
    ''' </summary>
    Dim strErr As String = ""

    ''' <summary>
    ''' Loaded from appSettings on each click and passed with strDebugLocation to every trace call
    ''' and to genUserPath.
    ''' </summary>
    Dim boolDebug As Boolean
    Dim strDebugLocation As String

    Protected Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click


        Dim csvFile As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        Dim lineData() As String
        Dim dsUserCheck, dsUserUpdate As DataSet
        Dim dsGroupCheck As DataSet

        Dim res, intinc As Integer

        Dim strAvFilePath, strFCIDs As String
        Dim strFIDs As String = ""
        Dim strJIDs As String = ""
        Dim strUserPath As String
        Dim strUserName, strDisplayName, strEMail, strConsolePassword, strDeviceName, strGroupList As String
        Dim strRFMasterPassword, strGSPassword, strLastConnectDate, strDeletedDate As String
        Dim intATID As Integer

        Dim strGroups() As String
        Dim strGroup As String 'Used in For loop (across String Array strGroups)

        Dim lngFileLength As Long
        Dim strFileName As String
        Dim strFileExt As String
        Dim intUID As Integer
        Dim intDupCnt As Integer
        Dim dsGroupUpd As DataSet
        Dim strFileErr As String = ""

        Dim strGroupIDs As String = ""
        strFCIDs = ""
        ' Counts lines that would add to the licensed user total: names not found for this company
        ' plus names found with a DeletedDate.
        intDupCnt = 0

        Try

            boolDebug = System.Configuration.ConfigurationManager.AppSettings("DebugMode")
            strDebugLocation = System.Configuration.ConfigurationManager.AppSettings("DebugLocation")

            ' Construct a DataTable for UserInfo
            Dim primaryKeysUser(1) As DataColumn
            ' Keyed on UserName, so Rows.Find can spot a name repeated in the file; each accepted
            ' line becomes one row that is saved later.
            Dim tblUser As New DataTable("UserInfo")
            Dim UIDColumn As DataColumn = New DataColumn("UID", System.Type.GetType("System.Int32"))
            tblUser.Columns.Add(UIDColumn)
            Dim CIDColumn As DataColumn = New DataColumn("CID", System.Type.GetType("System.Int32"))
            tblUser.Columns.Add(CIDColumn)
            Dim UserNameColumn As DataColumn = New DataColumn("UserName", System.Type.GetType("System.String"))
            tblUser.Columns.Add(UserNameColumn)
            primaryKeysUser(0) = UserNameColumn
            Dim DisplayNameColumn As DataColumn = New DataColumn("DisplayName", System.Type.GetType("System.String"))
            tblUser.Columns.Add(DisplayNameColumn)
            Dim EMailColumn As DataColumn = New DataColumn("Email", System.Type.GetType("System.String"))
            tblUser.Columns.Add(EMailColumn)
            Dim ConsolePasswordColumn As DataColumn = New DataColumn("ConsolePassword", System.Type.GetType("System.String"))
            tblUser.Columns.Add(ConsolePasswordColumn)
            Dim UserDataPathColumn As DataColumn = New DataColumn("UserDataPath", System.Type.GetType("System.String"))
            tblUser.Columns.Add(UserDataPathColumn)
            Dim DeviceNameColumn As DataColumn = New DataColumn("DeviceName", System.Type.GetType("System.String"))
            tblUser.Columns.Add(DeviceNameColumn)
            Dim GroupListColumn As DataColumn = New DataColumn("GroupList", System.Type.GetType("System.String"))
            tblUser.Columns.Add(GroupListColumn)
            Dim RFMasterPasswordColumn As DataColumn = New DataColumn("RFMasterPassword", System.Type.GetType("System.String"))
            tblUser.Columns.Add(RFMasterPasswordColumn)
            Dim GSPasswordColumn As DataColumn = New DataColumn("GSPassword", System.Type.GetType("System.String"))
            tblUser.Columns.Add(GSPasswordColumn)
            Dim LastConnectDateColumn As DataColumn = New DataColumn("LastConnectDate", System.Type.GetType("System.String"))
            tblUser.Columns.Add(LastConnectDateColumn)
            Dim DeletedDateColumn As DataColumn = New DataColumn("DeletedDate", System.Type.GetType("System.String"))
            tblUser.Columns.Add(DeletedDateColumn)
            Dim ATIDColumn As DataColumn = New DataColumn("ATID", System.Type.GetType("System.Int32"))
            tblUser.Columns.Add(ATIDColumn)

            ' Every row gets empty strings in these three columns, because strFIDs, strJIDs and
            ' strFCIDs start as "" and the parsing loop never changes them.
            Dim FIDsColumn As DataColumn = New DataColumn("FIDs", System.Type.GetType("System.String"))
            tblUser.Columns.Add(FIDsColumn)
            Dim JIDsColumn As DataColumn = New DataColumn("JIDs", System.Type.GetType("System.String"))
            tblUser.Columns.Add(JIDsColumn)
            Dim FCIDsColumn As DataColumn = New DataColumn("FCIDs", System.Type.GetType("System.String"))
            tblUser.Columns.Add(FCIDsColumn)

            tblUser.PrimaryKey = primaryKeysUser

            ' Construct a DataTable for GroupInfo
            Dim primaryKeysGroupInfo(1) As DataColumn
            ' Keyed on GroupName, so each group name is looked up in the database only once per
            ' upload; GID 0 marks a group not yet saved.
            Dim tblGroup As New DataTable("GroupInfo")
            Dim GIDColumn As DataColumn = New DataColumn("GID", System.Type.GetType("System.Int32"))
            tblGroup.Columns.Add(GIDColumn)
            Dim GroupNameColumn As DataColumn = New DataColumn("GroupName", System.Type.GetType("System.String"))
            tblGroup.Columns.Add(GroupNameColumn)
            primaryKeysGroupInfo(0) = GroupNameColumn

            tblGroup.PrimaryKey = primaryKeysGroupInfo

            ' The company's server file path comes from the first row of the first table for the
            ' session's CID, and the upload is saved under it.
            strAvFilePath = bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0).Item("RFServerFilePath").ToString

            strFileName = Replace(UploadFile.PostedFile.FileName, "/", "\")
            lngFileLength = UploadFile.PostedFile.InputStream.Length

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("BulkUser - btnContinue_Click - CID: " & Session("CID") & " | RFMPRPath: " & strAvFilePath & " | FileName: " & strFileName & " | FileLength: " & lngFileLength, boolDebug, strDebugLocation)

            res = InStr(strFileName, "\")
            While res > 0
                strFileName = Mid(strFileName, res + 1)
                res = InStr(strFileName, "\")
            End While

            ' The type check uses only the last three characters, upper-cased, so "users.csv" and
            ' "USERS.Csv" both give "CSV".
            strFileExt = UCase(Right(strFileName, 3))

            ' An empty upload skips all processing and sets no error.
            If lngFileLength > 0 Then

                Select Case strFileExt
                    Case "CSV"
                        blC.trace(" blC.UploadFile: " & blC.updateFolderName(strAvFilePath) & strFileName, boolDebug, strDebugLocation)
                        blC.UploadFile(UploadFile, blC.updateFolderName(strAvFilePath) & strFileName)

                        pnlResults.Visible = True
                        lblResults.Text = "Your file: " & Server.HtmlEncode(strFileName) & " has been succesfully uploaded."

                        ' The parser reads the copy just saved on the server, not the posted
                        ' stream; quoted fields may hold commas.
                        csvFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(blC.updateFolderName(strAvFilePath) & strFileName)
                        csvFile.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        csvFile.Delimiters = New String() {","}
                        csvFile.HasFieldsEnclosedInQuotes = True

                        blC.trace(" Processing File: " & blC.updateFolderName(strAvFilePath) & strFileName, boolDebug, strDebugLocation)

                        While Not csvFile.EndOfData = True

                            lineData = csvFile.ReadFields()
                            ' A valid line has 5 or 6 fields: user name, display name, e-mail,
                            ' console password, device name and an optional group list separated
                            ' by pipes.
                            intinc = lineData.Count

                            blC.trace("  UserName: " & lineData(0) & " | intFieldCount: " & intinc, boolDebug, strDebugLocation)

                            strGroupList = ""

                            ' A malformed line is reported and skipped, but reading goes on, so
                            ' one upload reports every bad line at once. File values are
                            ' HTML-encoded before they go into the error markup.
                            If intinc < 5 Or intinc > 6 Then
                                strFileErr &= "<br/>Misformed Line: " & Server.HtmlEncode(lineData(0)) & " - Expected 5 or 6 Fields | Found " & lineData.Count() & " Fields"

                            Else

                                strUserName = lineData(0)
                                strDisplayName = lineData(1)
                                strEMail = lineData(2)
                                strConsolePassword = lineData(3)
                                strDeviceName = lineData(4)

                                If intinc > 5 Then
                                    strGroupList = lineData(5)
                                End If

                                blC.trace("   UserName: " & strUserName & " | DisplayName: " & strDisplayName & " | EMail: " & strEMail & " | ConsolePassword: **** | DeviceName: " & strDeviceName & " | GroupList: " & strGroupList, boolDebug, strDebugLocation)

                                strUserPath = bl.genUserPath(Session("CID"), strUserName, boolDebug, strDebugLocation)

                                ' The first lookup is by this company's CID and the user name; the
                                ' second is by e-mail alone, and its row's CID is compared with
                                ' the session's company below.
                                dsUserCheck = bl.findDupJALVIRIOUser(0, Session("CID"), strUserName, "")

                                dsUserUpdate = bl.findDupJALVIRIOUser(0, 0, "", strEMail)

                                If dsUserUpdate.Tables(0).Rows.Count > 0 Then
                                    If dsUserUpdate.Tables(0).Rows(0).Item("CID").ToString <> Session("CID") Then
                                        strFileErr &= "<br/>EMail Address ( " & Server.HtmlEncode(strEMail) & " ) exists in Console for another Company."
                                    End If

                                End If

                                ' When the name and the e-mail both match existing records but
                                ' under different UIDs, the line is rejected because it would
                                ' merge two users.
                                If dsUserCheck.Tables(0).Rows.Count > 0 And dsUserUpdate.Tables(0).Rows.Count > 0 Then
                                    If dsUserCheck.Tables(0).Rows(0).Item("UID").ToString <> dsUserUpdate.Tables(0).Rows(0).Item("UID").ToString Then
                                        strFileErr &= "<br/>User Name ( " & Server.HtmlEncode(strUserName) & " ) and EMail Address ( " & Server.HtmlEncode(strEMail) & " ) already exists in as separate Users."

                                    End If

                                End If


                                blC.trace("    findDupJALVIRIOUser - Count: " & dsUserCheck.Tables(0).Rows.Count, boolDebug, strDebugLocation)

                                ' Reset for each line so values from the previous existing user
                                ' never carry over to a new one; a name not found keeps UID 0 and
                                ' ATID 0, and that 0 is what is later passed to updJALVIRIOUser.
                                intUID = 0
                                strRFMasterPassword = ""
                                strGSPassword = ""
                                strLastConnectDate = ""
                                strDeletedDate = ""

                                intATID = 0

                                ' A name not found counts toward the license total; an existing
                                ' one counts only if it has a DeletedDate, since restoring it adds
                                ' a user again.
                                If dsUserCheck.Tables(0).Rows.Count = 0 Then
                                    intDupCnt = intDupCnt + 1
                                Else
                                    ' For an existing user the UID and stored RFMasterPassword,
                                    ' GSPassword, LastConnectDate and ATID are carried forward, so
                                    ' the later save passes them back unchanged.
                                    intUID = dsUserCheck.Tables(0).Rows(0).Item("UID")
                                    strRFMasterPassword = dsUserCheck.Tables(0).Rows(0).Item("RFMasterPassword")
                                    strGSPassword = dsUserCheck.Tables(0).Rows(0).Item("GSPassword")
                                    strLastConnectDate = dsUserCheck.Tables(0).Rows(0).Item("LastConnectDate").ToString
                                    If Not dsUserCheck.Tables(0).Rows(0).Item("DeletedDate").ToString = "" Then
                                        'We had a user (Deleted previously)
                                        intDupCnt = intDupCnt + 1
                                    End If
                                    intATID = dsUserCheck.Tables(0).Rows(0).Item("ATID")

                                    ' Existing users are an error unless the update option is
                                    ' ticked, in which case the line is kept as an update.
                                    If Not chkUpdateUser.Checked Then
                                        strFileErr &= "<br/>Existing User Record in Console: " & Server.HtmlEncode(strUserName)

                                    End If
                                End If

                                ' A name seen earlier in this file is an error, and only the first
                                ' occurrence is kept in the table.
                                If tblUser.Rows.Find(strUserName) IsNot Nothing Then
                                    blC.trace("    foundRow - User", boolDebug, strDebugLocation)

                                    strFileErr &= "<br/>Duplicate Record in File: " & Server.HtmlEncode(strUserName)

                                Else
                                    'Add User Info to UserTable
                                    Dim newUserRow As DataRow = tblUser.NewRow()

                                    newUserRow("UID") = intUID
                                    newUserRow("CID") = Session("CID")
                                    newUserRow("UserName") = strUserName
                                    newUserRow("DisplayName") = strDisplayName
                                    newUserRow("EMail") = strEMail
                                    newUserRow("ConsolePassword") = strConsolePassword
                                    newUserRow("UserDataPath") = strUserPath
                                    newUserRow("DeviceName") = strDeviceName
                                    newUserRow("GroupList") = strGroupList

                                    newUserRow("RFMasterPassword") = strRFMasterPassword
                                    newUserRow("GSPassword") = strGSPassword
                                    newUserRow("LastConnectDate") = strLastConnectDate
                                    ' Always an empty string here, since strDeletedDate is never
                                    ' read from the existing record.
                                    newUserRow("DeletedDate") = strDeletedDate

                                    newUserRow("ATID") = intATID

                                    newUserRow("FIDs") = strFIDs
                                    newUserRow("JIDs") = strJIDs
                                    newUserRow("FCIDs") = strFCIDs

                                    tblUser.Rows.Add(newUserRow)

                                End If 'End From UserCheck find


                                'Add Group Info to GroupTable
                                strGroups = strGroupList.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)

                                For Each strGroup In strGroups

                                    ' Only a group name not yet in the table is looked up, and it
                                    ' takes its database GID or 0 if not found.
                                    If tblGroup.Rows.Find(strGroup) Is Nothing Then
                                        dsGroupCheck = bl.findDupJALVIRIOGroup(0, Session("CID"), strGroup)

                                        Dim newGroupRow As DataRow = tblGroup.NewRow()

                                        If dsGroupCheck.Tables(0).Rows.Count > 0 Then
                                            newGroupRow("GID") = dsGroupCheck.Tables(0).Rows(0).Item("GID").ToString
                                        Else
                                            newGroupRow("GID") = 0
                                        End If

                                        newGroupRow("GroupName") = strGroup

                                        tblGroup.Rows.Add(newGroupRow)

                                        blC.trace("    Group: " & strGroup & " | GID: " & newGroupRow("GID"), boolDebug, strDebugLocation)
                                    End If

                                Next

                            End If

                        End While ' File EODs

                        ' The company's current UserCount plus intDupCnt must not exceed the
                        ' session's licensed count; for example, 48 users, 3 new names and a limit
                        ' of 50 gives 51, which rejects the file.
                        If CDbl(bl.selJALVIRIOConsoleAuth(Session("CID"), False, False).Tables(0).Rows(0).Item("UserCount").ToString) + intDupCnt > Session("CALCountValue") Then
                            strFileErr &= "<br/>This file will exceed your valid number of Client Access Licenses for the Valrabex Management Console. Please contact Valrabex Enterprise to purchase the Production version or for more information regarding your license."
                        End If

                        ' Any error at all rejects the whole file, so nothing is written to the
                        ' database unless every line passed.
                        If strFileErr <> "" Then
                            strErr = "The following Errors were found in the file (" & Server.HtmlEncode(strFileName) & "):" & strFileErr
                        Else 'No Errors in the file, process the data
                            Dim g, u As Integer

                            ' Groups are saved before users, because each user's save needs the
                            ' GIDs of its groups.
                            For g = 0 To tblGroup.Rows.Count - 1
                                'Save any unfound group to the DB
                                If tblGroup.Rows(g).Item("GID").ToString = 0 Then
                                    blC.trace("   updJALVIRIOGroup - : GroupName: " & tblGroup.Rows(g).Item("GroupName").ToString, boolDebug, strDebugLocation)
                                    ' A new group is saved with GID 0, then looked up again by
                                    ' name to read the GID it was given, which replaces the 0 in
                                    ' the table.
                                    bl.updJALVIRIOGroup(0, Session("CID"), tblGroup.Rows(g).Item("GroupName").ToString, tblGroup.Rows(g).Item("GroupName").ToString, "", "", "", "", "", "")

                                    dsGroupUpd = bl.findDupJALVIRIOGroup(0, Session("CID"), tblGroup.Rows(g).Item("GroupName").ToString)

                                    tblGroup.Rows(g).Item("GID") = dsGroupUpd.Tables(0).Rows(0).Item("GID")

                                End If
                            Next

                            ' One save call per table row, in the order the lines appeared in the
                            ' file, with existing users keeping their UID and new ones passing 0.
                            For u = 0 To tblUser.Rows.Count - 1
                                'Save UserInfo to DB for each user
                                intUID = tblUser.Rows(u).Item("UID").ToString
                                strUserName = tblUser.Rows(u).Item("UserName").ToString
                                strDisplayName = tblUser.Rows(u).Item("DisplayName").ToString
                                strEMail = tblUser.Rows(u).Item("EMail").ToString
                                strConsolePassword = tblUser.Rows(u).Item("ConsolePassword").ToString
                                strUserPath = tblUser.Rows(u).Item("UserDataPath").ToString
                                strDeviceName = tblUser.Rows(u).Item("DeviceName").ToString
                                strRFMasterPassword = tblUser.Rows(u).Item("RFMasterPassword").ToString
                                strGSPassword = tblUser.Rows(u).Item("GSPassword").ToString
                                strLastConnectDate = tblUser.Rows(u).Item("LastConnectDate").ToString
                                strDeletedDate = tblUser.Rows(u).Item("DeletedDate").ToString
                                strFIDs = tblUser.Rows(u).Item("FIDs").ToString
                                strJIDs = tblUser.Rows(u).Item("JIDs").ToString
                                strFCIDs = tblUser.Rows(u).Item("FCIDs").ToString
                                intATID = CInt(tblUser.Rows(u).Item("ATID").ToString)

                                strGroupIDs = ""
                                strGroups = tblUser.Rows(u).Item("GroupList").ToString.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)

                                For Each strGroup In strGroups
                                    ' Find always succeeds here, because every group named on an
                                    ' accepted line was added to the group table while parsing,
                                    ' and by now each has a real GID.
                                    strGroupIDs &= tblGroup.Rows.Find(strGroup).Item("GID").ToString & ","

                                Next

                                ' Drops the trailing comma, so "4,9," becomes "4,9". The string is
                                ' empty when the user lists no groups.
                                If strGroupIDs <> "" Then
                                    strGroupIDs = Left(strGroupIDs, Len(strGroupIDs) - 1)
                                End If

                                blC.trace("   updJALVIRIOUser - : UID: " & intUID & " | UserName: " & strUserName, boolDebug, strDebugLocation)
                                ' The user path goes through updateFolderName here, just as the
                                ' company path did when the file was saved.
                                bl.updJALVIRIOUser(intUID, Session("CID"), strUserName, strDisplayName, strEMail, strConsolePassword, blC.updateFolderName(strUserPath), strRFMasterPassword, strGSPassword, strLastConnectDate, strDeletedDate, strGroupIDs, strFIDs, strJIDs, strFCIDs, strDeviceName, intATID)

                            Next

                            ' The count is the number of rows in the user table, which covers both
                            ' new and updated users.
                            lblResults.Text = "Your file (" & Server.HtmlEncode(strFileName) & ") has been succesfully uploaded and " & tblUser.Rows.Count.ToString & " Users added to the SQL Server database."
                        End If 'End Of strFileErr if

                    Case Else
                        ' Any extension other than CSV is rejected after the file length check,
                        ' before anything is saved or parsed.
                        strErr = " Invalid File Name or Type"

                End Select
            End If

        Catch eObj As Exception
            ' Any exception from saving, parsing, lookups or writes is passed to
            ' ProcessUnhandledException together with the current strErr.
            blC.ProcessUnhandledException(eObj, strErr)
        Finally
            ' Closed in every path so the saved server file is released, even when parsing failed
            ' part way.
            If csvFile IsNot Nothing Then
                csvFile.Close()
            End If
            ' When strErr holds errors the validator shows them and the result label is hidden;
            ' otherwise the label shows the upload or save message.
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
                lblResults.Visible = False
            Else
                lblResults.Visible = True
            End If

        End Try

    End Sub
End Class 'End Of Class
