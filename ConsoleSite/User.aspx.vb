Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.ComponentModel
Imports System.Drawing
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports BL

Partial Class Admin_User
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

#Region " Declarations, etc. "

    ''' <summary>
    ''' Helper instance used throughout the page for trace output, nz defaults, time-zone display of
    ''' status dates and for turning caught exceptions into text in strErr.
    ''' </summary>
    Private blC As New JALVIRIOCommon
    Private consoleBL As New JALVIRIOConsoleBL
    ''' <summary>
    ''' Collects validation and exception messages for the current request; the validators append
    ''' lines ending in vbCrLf, and each handler's Finally block copies any collected text into a
    ''' validator so it is shown.
    ''' </summary>
    Private strErr As String = ""
    ''' <summary>
    ''' Tracing is on only when the DebugMode setting is exactly "1"; this flag and strDebugLocation
    ''' go with every trace call on the page.
    ''' </summary>
    Private boolDebug As Boolean = ConfigurationManager.AppSettings("DebugMode") = "1"
    Private strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' When this setting is empty, SaveRecord skips every RFOnlineAPI call and LoadUser hides
    ''' pnlEverywhereAccount.
    ''' </summary>
    Private strRFOnlineAPI As String = ConfigurationManager.AppSettings("RFOnlineAPI")
    ''' <summary>
    ''' Recomputed in Page_Load on every request from the session console flags; DataRowToUser and
    ''' btnNew use it to decide which console-specific fields a user carries.
    ''' </summary>
    Private sessionUserType As JALVIRIOConstants.UserType

    ''' <summary>
    ''' Exposes the profile of the current HttpContext to the page.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return Context.Profile
        End Get
    End Property

    ''' <summary>
    ''' Exposes the HttpApplication instance of the current request.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Context.ApplicationInstance
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Moves the selected file-collaboration entries from the available list into the user's list;
    ''' the reverse handler below moves them back.
    ''' </summary>
    Protected Sub btnFCFileMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFCFileMoveRight.Click
        consoleBL.moveSelectedValues(lstNotMyFCFile, lstMyFCFile)
    End Sub
    Protected Sub btnFCFileMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFCFileMoveLeft.Click
        consoleBL.moveSelectedValues(lstMyFCFile, lstNotMyFCFile)
    End Sub

    ''' <summary>
    ''' Runs on every request, so the user type, panel visibility and licence checks are reapplied
    ''' before any button handler runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'i'm trying to capture what type of console it is - RF, GS or both.
        If Session("RFConsole") And Session("GSConsole") Then
            sessionUserType = JALVIRIOConstants.UserType.console
        ElseIf Session("RFConsole") Then
            sessionUserType = JALVIRIOConstants.UserType.RF
        ElseIf Session("GSConsole") Then
            sessionUserType = JALVIRIOConstants.UserType.GS
        End If

        pnlRF.Visible = Session("RFConsole")
        pnlGS.Visible = Session("GSConsole")

        ' For CID "0" the sync buttons and tabs keep whatever visibility the markup gives them.
        If Session("CID") <> "0" Then
            btnSync.Visible = Session("RFConsole")
            btnSyncAll.Visible = Session("RFConsole")
            tabRFFiles.Visible = Session("RFConsole")
            tabGSJobs.Visible = Session("GSConsole")
            tabFileCollaboration.Visible = Session("FCConsole")
        End If

        ' Only the first, non-postback request resets the sort and binds page 0; postbacks rely on
        ' the handlers below to rebind.
        If Not IsPostBack Then
            Session("SortExpression") = String.Empty
            getDataList(Session("SortExpression"), 0)
        End If

        ' Example: UserCount 11 and CALCountValue 10 set both the error text and the info message
        ' and disable btnNew; at 10 and 10 only the info message shows and btnNew is disabled, so
        ' no new user can be started at the limit.
        If Session("UserCount") > Session("CALCountValue") Then
            strErr = "You have exceeded your valid number of Client Access Licenses for the Valrabex Management Console. Please contact Valrabex Enterprise to purchase the Production version or for more information regarding your license."
        End If
        If Session("UserCount") >= Session("CALCountValue") Then
            lblInfo.Text = "You have met your valid number of Client Access Licenses for the Valrabex Management Console. Please contact Valrabex Enterprise to purchase the Production version or for more information regarding your license."
            btnNew.Enabled = False
        End If
        If strErr <> "" Then
            ' Appended with &= so any message already on the validator is kept.
            valUser.ErrorMessage &= strErr
            valUser.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Binds the user grid for the session's company, using the SortDirection kept in ViewState,
    ''' and switches the page back to list view; callers pass "%" or "" as Filter.
    ''' </summary>
    Sub getDataList(ByVal SortExpression As String, ByVal PageIndex As Integer, Optional ByVal Filter As String = "")

        ' Clearing lblInfo here is why callers set their success message only after calling
        ' getDataList.
        lblInfo.Text = ""
        grdList.DataSource = consoleBL.getSortableData(Session("CID"), "User", SortExpression, SortDirection, 0, 0, Filter)
        grdList.PageIndex = PageIndex
        grdList.DataBind()
        ' The count shown comes from the session, not from the bound rows, so a filtered list
        ' still shows the full session total.
        lblCount.Text = Session("UserCount")

        '**** Changing defaults behavior of button panel. By this chnage the on screen button will not show up on new clicks.
        ' This panel will be hidden once control user clicks on save/cancel. The dynamic toggle of button side could not be 
        ' achieved in asp .net


        pnlList.Visible = True
        pnlDetail.Visible = False

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if the grid wires it in markup; the footer shows a
    ''' 1-based page, e.g. PageIndex 0 with PageCount 3 gives "Page: 1 of 3".
    ''' </summary>
    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)

        If e.Row.RowType = DataControlRowType.Footer Then
            e.Row.Cells(0).Text = "Page: " & (grdList.PageIndex + 1).ToString & " of " & grdList.PageCount.ToString
        End If

    End Sub

    ''' <summary>
    ''' Queues a sync for the user currently open in the detail panel, identified by UID.Text.
    ''' </summary>
    Protected Sub btnSync_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSync.Click

        Dim objDt As New BL.DataAccess
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("User - btnSync_Click", boolDebug, strDebugLocation)

            lblInfo.Text = ""
            ' Same call btnSyncAll makes per user; only the action name and user id vary.
            objDt.RFDistribution("popRunSync", UID.Text, 0, "", False, "", False, False, False, 0)
            lblInfo.Text = "User has been added to the top of the Sync queue. Syncronization should be complete within 5 minutes."
        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            ' Moves any error text from ProcessUnhandledException into valUser so it appears on
            ' the page.
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Queues a sync for every user of the company, ignoring the grid's current filter and sort
    ''' column.
    ''' </summary>
    Protected Sub btnSyncAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSyncAll.Click

        Dim objDt As New BL.DataAccess

        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("User - btnSyncAll_Click", boolDebug, strDebugLocation)
            Dim strUser As String
            Dim drUser As DataRowView

            lblInfo.Text = ""
            ' Fetches the unfiltered user list again with an empty sort expression; each item is
            ' read as a DataRowView.
            For Each drUser In consoleBL.getSortableData(Session("CID"), "User", "", SortDirection, 0, 0, "")
                strUser = drUser(0).ToString       'UID
                blC.trace(" UserID: " & strUser, boolDebug, strDebugLocation)
                ' One queue request per user; an exception on any user stops the loop, leaving
                ' later users unqueued.
                objDt.RFDistribution("popRunSync", strUser, 0, "", False, "", False, False, False, 0)
            Next
            lblInfo.Text = "All Users have been added to the top of the Sync queue. Syncronization should begin within 5 minutes."
        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Archives rather than removes: the record is saved through SaveRecord with a DeletedDate
    ''' stamped, so all of SaveRecord's validation must pass first.
    ''' </summary>
    Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("User - btnDelete_Click", boolDebug, strDebugLocation)

        ' Now() is turned into text with the current culture's format before being saved.
        DeletedDate.Text = Now()
        If SaveRecord() Then
            getDataList(Session("SortExpression"), 0)
            ' Set after getDataList, which would otherwise clear it.
            lblInfo.Text = "User '" & UserName.Text & "' has been removed and archived."
        End If
    End Sub

    'here we have said user id and user name. Check for dup in DB
    Function SaveRecord() As Boolean
        ' Save pipeline: name check and archived-duplicate check, then password and blank-email
        ' checks, then email uniqueness, then the database update, admin groups and the online RF
        ' account calls; it returns False at the first failing stage and leaves the messages in
        ' strErr.
        blC.trace("SaveRecord()", boolDebug, strDebugLocation)
        blC.trace(" ValidateName", boolDebug, strDebugLocation)
        ' A failed name check does not return; its message stays in strErr and the remaining
        ' checks run, so all messages are reported together at the strErr test below.
        If ValidateName(strErr) Then
            blC.trace(" findDupJALVIRIOUser", boolDebug, strDebugLocation)
            'if findDupJALVIRIOUser then archived user with same id and diff name is trying to sign up again.
            Dim dsUser As DataSet = consoleBL.findDupJALVIRIOUser(UID.Text, Session("CID"), UserName.Text, "")
            If dsUser.Tables(0).Rows.Count > 0 Then 'this will go smooth only if proper validation is done.
                ' Shows the undelete choices (recreate, restore or cancel) and stops the save
                ' without writing anything.
                pnlUndelete.Visible = True
                Return False
            End If
        End If

        blC.trace(" ValidateConsolePW", boolDebug, strDebugLocation)
        ' Return values are ignored; the outcome is read from strErr, which both methods append
        ' to.
        ValidateConsolePW(strErr)
        blC.trace(" ValidateBlankEmail", boolDebug, strDebugLocation)
        ValidateBlankEmail(strErr)
        ' Any message from the name, console password or blank email checks stops the save here.
        If strErr <> "" Then
            valFields.ErrorMessage = strErr
            valFields.IsValid = False
            Return False
        End If

        blC.trace(" ValidateEmail", boolDebug, strDebugLocation)
        ' Uniqueness is checked only once the address is known to be non-empty.
        If ValidateEmail(strErr) = False Then
            valFields.ErrorMessage = strErr
            valFields.IsValid = False
            Return False
        End If

        ' The data path is regenerated on every save from the company id and the current user
        ' name, so renaming a user also changes the path sent below.
        RFDataPath.Text = consoleBL.genUserPath(Session("CID"), UserName.Text, boolDebug, strDebugLocation)

        blC.trace(" updJALVIRIOUser", boolDebug, strDebugLocation)
        ' A blank console password box falls back via nz to the password stored in session by
        ' LoadUser, so editing a user without retyping keeps the existing password; list
        ' selections are read from the detail controls at save time.
        consoleBL.updJALVIRIOUser(UID.Text, Session("CID"), UserName.Text, DisplayName.Text, EMail.Text, blC.nz(ConsolePassword.Text, Session("CurrConsolePassword")), blC.updateFolderName(RFDataPath.Text), RFMasterPassword.Text, GSPassword.Text, LastConnectDate.Text, DeletedDate.Text, consoleBL.getSelectedValues(chkGroup, False), consoleBL.getSelectedValues(lstMyRFFile, True), consoleBL.getSelectedValues(lstMyGSJob, True), consoleBL.getSelectedValues(lstMyFCFile, True), DeviceName.Text, ddlAuthType.SelectedValue)

        ' Admin group membership is written only for an existing user (UID above 0) and only when
        ' the signed-in user is an administrator; for a new user UID.Text is still 0 after the
        ' update above.
        If CDbl(UID.Text) > 0 Then
            If Session("Administrator") Then
                blC.trace(" updJALVIRIOUserAdmin", boolDebug, strDebugLocation)
                consoleBL.updJALVIRIOUserAdmin(UID.Text, consoleBL.getSelectedValues(chkAdminGroup, False))
            End If
        End If

        ' Online account calls happen only for RF consoles with the API setting present.
        If Session("RFConsole") And strRFOnlineAPI <> "" Then
            ' Sign-in names combine company id and user name, e.g. CID 12 and user "amy" give
            ' "12_amy".
            Dim strSigninUser As String = Session("CID") & "_" & UserName.Text
            ' UID 0 marks a new user, which gets a single ADD call.
            If CDbl(UID.Text) = 0 Then
                '---adding a new RF User
                blC.trace(" RFOnlineAPI - ADD", boolDebug, strDebugLocation)
                consoleBL.RFOnlineAPI("ADD", strRFOnlineAPI, strSigninUser, ConsolePassword.Text, EMail.Text, DisplayName.Text, "")
            Else
                '---updating an existing RF User
                blC.trace(" RFOnlineAPI - LOGIN", boolDebug, strDebugLocation)
                ' Existing users: the sequence logs in with the name and password held in session,
                ' optionally renames and changes the password, then logs out.
                consoleBL.RFOnlineAPI("LOGIN", strRFOnlineAPI, Session("CurrUserName"), "", "", "", Session("CurrPassword"))
                ' A rename is done as DELETE of the old account followed by ADD under the new
                ' sign-in name.
                If Session("CurrUserName") <> UserName.Text Then
                    blC.trace(" RFOnlineAPI - DELETE", boolDebug, strDebugLocation)
                    consoleBL.RFOnlineAPI("DELETE", strRFOnlineAPI, "", "", "", "", Session("CurrPassword"))
                    blC.trace(" RFOnlineAPI - ADD", boolDebug, strDebugLocation)
                    consoleBL.RFOnlineAPI("ADD", strRFOnlineAPI, strSigninUser, ConsolePassword.Text, EMail.Text, DisplayName.Text, "")
                End If
                ' The password is changed only when a new one was typed and differs from the
                ' session copy.
                If ConsolePassword.Text <> "" AndAlso Session("CurrPassword") <> ConsolePassword.Text Then
                    blC.trace(" RFOnlineAPI - CHANGE PASSWORD", boolDebug, strDebugLocation)
                    consoleBL.RFOnlineAPI("CHANGE PASSWORD", strRFOnlineAPI, "", ConsolePassword.Text, "", "", Session("CurrPassword"))
                End If
                blC.trace(" RFOnlineAPI - LOGOUT", boolDebug, strDebugLocation)
                consoleBL.RFOnlineAPI("LOGOUT", strRFOnlineAPI, "", "", "", "", "")
            End If
        End If 'Session("RFConsole")
        ' True means the database update was issued; the online API calls above return nothing
        ' that is checked here.
        Return True
    End Function

    ''' <summary>
    ''' Regenerates the data path and blanks the GS password so SaveRecord stores it empty, then
    ''' records an "Authentication Reset" status for the user.
    ''' </summary>
    Protected Sub btnResetAuthentication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetAuthentication.Click
        Try
            RFDataPath.Text = consoleBL.genUserPath(Session("CID"), UserName.Text, boolDebug, strDebugLocation)
            GSPassword.Text = ""
            If SaveRecord() Then
                consoleBL.updGSStatus(UID.Text, JALVIRIOConstants.AccountStatus.accountCreated, Session("CID"), 4, _
                               "Authentication Reset", boolDebug, strDebugLocation)
                ' Rebinding happens before the message is set because getDataList clears lblInfo.
                getDataList(Session("SortExpression"), 0)
                lblInfo.Text = "User: '" & UserName.Text & "' has had their Authentication reset. They will recieve an email shortly to confirm their identity."
            End If

        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Strips every backslash and writes the result back to the text box, so the stripped name is
    ''' what gets saved, e.g. "DOM\amy" becomes "DOMamy"; a name of only backslashes ends up empty
    ''' and fails.
    ''' </summary>
    Protected Function ValidateName(ByRef errorString As String) As Boolean

        UserName.Text = UserName.Text.Replace("\", "")
        If UserName.Text = "" Then
            errorString &= "Please enter a valid user name." & vbCrLf
            Return False
        Else : Return True
        End If
    End Function


    ''' <summary>
    ''' Fails only when no new password was typed and none is stored in session, which is the case
    ''' for a user without a saved console password.
    ''' </summary>
    Protected Function ValidateConsolePW(ByRef errorString As String) As Boolean
        If ConsolePassword.Text = "" And Session("CurrConsolePassword") = "" Then
            errorString &= "Please enter a valid console password." & vbCrLf
            Return False
        Else : Return True
        End If
    End Function
    Protected Function ValidateBlankEmail(ByRef errorString As String) As Boolean
        If EMail.Text = "" Then
            errorString &= "Please enter a valid email address." & vbCrLf
            Return False
        Else : Return True
        End If
    End Function

    ''' <summary>
    ''' Looks the address up with company 0 and the current UID; the owning user name is shown only
    ''' when the match belongs to the session's company, otherwise a generic message is used.
    ''' </summary>
    Protected Function ValidateEmail(ByRef errorString As String) As Boolean
        Dim dsUser As DataSet = consoleBL.findDupJALVIRIOUser(UID.Text, 0, "", EMail.Text)
        ' Tables.Count is checked first so an empty DataSet is treated as no match.
        If dsUser.Tables.Count > 0 AndAlso dsUser.Tables(0).Rows.Count > 0 Then
            If dsUser.Tables(0).Rows(0)("CID").ToString = Session("CID") Then
                errorString &= "EMail is already in use for user: '" & dsUser.Tables(0).Rows(0)("UserName").ToString & "'." & vbCrLf
            Else
                errorString &= "EMail is already in use." & vbCrLf
            End If
            Return False
        Else : Return True
        End If
    End Function

    ''' <summary>
    ''' Saves the open user and, on success, returns to the refreshed list; any exception text is
    ''' reported through valUser.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("User - btnSave_Click", boolDebug, strDebugLocation)

            If SaveRecord() = True Then
                blC.trace(" getDataList", boolDebug, strDebugLocation)
                getDataList(Session("SortExpression"), 0)
                lblInfo.Text = "Your data for user '" & UserName.Text & "' has been saved."
            End If
        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the list without rebinding, so the grid shows what it held before the edit.
    ''' </summary>
    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlList.Visible = True
        pnlDetail.Visible = False
    End Sub

    ''' <summary>
    ''' Opens an empty detail form with the password panel open and the delete button hidden.
    ''' </summary>
    Protected Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click

        Try
            lblInfo.Text = ""

            EditPanel(True)
            ConfirmPWPanel(True)
            pnlEverywhereAccount.Visible = False 'everywhere accounts are only created after an RFUser has successfully been added to the DB.
            btnDelete.Visible = False
            ' The blank user is shaped by the current console type, the same value used for loaded
            ' users.
            LoadUser(JALVIRIOUser.BlankUser(sessionUserType))
            ' Refreshes the status labels for the UID of the blank user.
            findGSStatus()
        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try

    End Sub

    'this function tries different permutations of master password associated with the RF Console, MPR, group and user.
    Sub ConfirmMasterPassword(ByVal UserName As String, ByVal UserDataPath As String, ByRef strMP As System.Text.StringBuilder)

        ' Fills strMP through the ByRef StringBuilder: the company's MPR path is tried first and
        ' the user's own data path only if that yields nothing; exceptions are only traced, so a
        ' failure reaches the caller as an empty builder.
        Dim blL As New BL.RFLib

        Try

        ' Same backslash stripping as ValidateName, so the lookup uses the name form that gets
        ' saved.
        UserName = UserName.Replace("\", "")
        blC.trace("  bl.selJALVIRIOCompany - CID: " & Session("CID"), boolDebug, strDebugLocation)
        ' Reads the first company row; if there is none the exception is caught below and strMP
        ' stays empty.
        Dim currCompany As DataRow = consoleBL.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)
        'i want to try the console's MPR first as the master password should be uniform across all endpoints
        blC.trace("   blL.RecoverUserPassword - UserName: " & UserName & " | Path: " & currCompany("RFMPRPath").ToString, boolDebug, strDebugLocation)
        ' The key file path is RFPVTPath with "pvt.rfk" appended directly, so RFPVTPath needs its
        ' trailing separator.
        blL.RecoverUserPassword(currCompany("RFMPRPath").ToString, currCompany("DomainName").ToString, _
                                     currCompany("RFPVTPath").ToString & "pvt.rfk", _
                                     currCompany("RFPVTPass").ToString, UserName, strMP, boolDebug, strDebugLocation)
        'if strMP is captured get out - keep everything the same. We only redo if there's a problem.
        If strMP.ToString = "" Then
            '---there are complications on who's pwd you'll get with a specific user's MPR.
            'Really, *everyone's* MPR on the console machine should be the same.
            blC.trace("   blL.RecoverUserPassword - UserName: " & UserName & " | Path: " & UserDataPath, boolDebug, strDebugLocation)
            ' Second attempt, reached only when the first left the builder empty.
            blL.RecoverUserPassword(UserDataPath, currCompany("DomainName").ToString, _
                                     currCompany("RFPVTPath").ToString & "pvt.rfk", _
                                     currCompany("RFPVTPass").ToString, UserName, strMP, boolDebug, strDebugLocation)
        End If

        Catch oException As Exception
            'can't call updGSStatus for the .NET error handler since you can't run .NET from the database
            blC.trace("*** ERROR: " & oException.Message, boolDebug, strDebugLocation)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the password panel with both boxes cleared, which lets SaveRecord pick up a newly
    ''' typed password.
    ''' </summary>
    Sub btnChangeConsolePassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChangeConsolePassword.Click
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" User - btnChangeConsolePassword_Click", boolDebug, strDebugLocation)
        ConfirmPWPanel(True)
    End Sub

    ''' <summary>
    ''' Opens an existing user for editing; the password panel stays closed, so saving keeps the
    ''' stored password unless Change is clicked.
    ''' </summary>
    Public Sub LoadFields(ByVal UserID As Integer, ByVal CID As Integer)
        lblInfo.Text = ""

        EditPanel(True)
        ConfirmPWPanel(False)
        btnDelete.Visible = True

        ' Rows(0) throws if no record matches the id and company.
        LoadUser(DataRowToUser(consoleBL.selJALVIRIOUser(UserID, CID, "").Tables(0).Rows(0)))
        findGSStatus()
    End Sub

    ''' <summary>
    ''' Copies one user row into a user object; the type comes from the session, and the RF and GS
    ''' columns are read only when that type includes them.
    ''' </summary>
    Private Function DataRowToUser(ByVal currUser As DataRow) As JALVIRIOUser
        Dim newUser As New JALVIRIOUser(currUser("UID"))

        newUser.CID = currUser("CID").ToString
        newUser.Name = currUser("UserName").ToString
        newUser.DisplayName = currUser("DisplayName").ToString
        newUser.Email = currUser("Email").ToString
        newUser.ConsolePW = currUser("ConsolePassword").ToString
        newUser.LastConnected = currUser("LastConnectDate").ToString
        newUser.DeletedDate = currUser("DeletedDate").ToString
        newUser.ATID = currUser("ATID").ToString

        newUser.UserType = sessionUserType

        If JALVIRIOConstants.isRF(newUser.UserType) Then
            newUser.RFDataPath = currUser("RFDataPath").ToString
            newUser.RFMasterPW = currUser("RFMasterPassword").ToString
        End If

        If JALVIRIOConstants.isGS(newUser.UserType) Then
            newUser.GSClientPW = currUser("GSPassword").ToString
            newUser.DeviceName = currUser("DeviceName").ToString
        End If

        Return newUser
    End Function

    ''' <summary>
    ''' Pushes a user object into the detail controls and reloads its lists; also stores the console
    ''' password in session for SaveRecord and ValidateConsolePW to fall back on.
    ''' </summary>
    Private Sub LoadUser(ByRef currUser As JALVIRIOUser)
        tabContainer.ActiveTab = tabGeneral

        UID.Text = currUser.UID
        lblUserName.Text = currUser.Name
        UserName.Text = currUser.Name
        DisplayName.Text = currUser.DisplayName
        EMail.Text = currUser.Email
        RFDataPath.Text = currUser.RFDataPath
        LastConnectDate.Text = currUser.LastConnected
        DeletedDate.Text = currUser.DeletedDate

        ' Fills the auth type dropdown for the company and selects the user's ATID.
        consoleBL.loadChildObject(Session("CID"), ddlAuthType, "UserAuthType", currUser.ATID, "")

        Session("CurrConsolePassword") = currUser.ConsolePW

        ' The account panel shows only when the RF online API setting is present.
        pnlEverywhereAccount.Visible = (strRFOnlineAPI <> "")
        everywhereAccount.Text = currUser.EverywhereAcct

        DeviceName.Text = currUser.DeviceName

        GSPassword.Text = currUser.GSClientPW


        If Session("RFConsole") Then
            ' Receives the recovered master password, if any.
            Dim strMP As New System.Text.StringBuilder(250)
            '---there complications on who's pwd you'll get with a specific user's MPR.
            'Really, *everyone's* MPR on the console machine should be the same.
            'So, I'm going to grab the MP from the console PVT
            RFMasterPassword.TextMode = TextBoxMode.Password

            ' The recovered value stays in strMP; the text box shows only a placeholder saying
            ' whether a password was captured.
            ConfirmMasterPassword(UserName.Text, RFDataPath.Text, strMP)
            If strMP.ToString Is Nothing = False AndAlso strMP.ToString <> "" Then
                '---make RFMasterPassword look like it's got something in it - but you can't change it!
                RFMasterPassword.Text = " - Master Password Captured - "
                RFMasterPassword.TextMode = TextBoxMode.SingleLine
            Else
                RFMasterPassword.Text = " - - - - NOT CAPTURED - - - - "
                RFMasterPassword.TextMode = TextBoxMode.SingleLine
            End If
        End If

        LoadLists(currUser.UID.ToString)

        ' When the GS online API setting equals a fixed address on a GS console, the auth type is
        ' locked to the value already selected.
        Dim strAPI As String = ConfigurationManager.AppSettings("GSOnlineAPI")
        If Session("GSConsole") And strAPI = "http://portal.example/API/" Then
            'I need to keep the User Authorization type set to Activation Key users.  This should do it.
            ddlAuthType.Enabled = False
        Else
            ddlAuthType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the user's RF and GS sync status into two labels; blank UID.Text becomes 0 through nz.
    ''' Each label starts blue and turns red when its text begins with "***", equals "Incomplete",
    ''' or its status date is more than a week old.
    ''' </summary>
    Sub findGSStatus()
        Dim objDt As New BL.DataAccess
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" User - findGSStatus", boolDebug, strDebugLocation)
        Dim myDS As DataSet = objDt.JALVIRIOUser("Status", blC.nz(UID.Text, 0), Session("CID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)

        ' With no status row the labels keep their previous text and colour.
        If myDS.Tables(0).Rows.Count > 0 Then
            RFSyncStatus.ForeColor = System.Drawing.Color.Blue

            'RFStatus Label
            Dim sDateRF As String = myDS.Tables(0).Rows(0)("RFStatusDate").ToString
            If (blC.nz(sDateRF, "") = "") Then
                RFSyncStatus.Text = myDS.Tables(0).Rows(0)("RFStatus").ToString
            Else
                ' The date is appended in the company's display time zone, so the exact
                ' "Incomplete" match below can only succeed when no date was appended.
                RFSyncStatus.Text = myDS.Tables(0).Rows(0)("RFStatus").ToString & " ( " & blC.displayUserTimeZone(sDateRF, Session("CID")) & " )"
            End If

            'RFStatus Color
            If Left(RFSyncStatus.Text, Len("***")) = "***" Then
                RFSyncStatus.ForeColor = System.Drawing.Color.Red
            ElseIf RFSyncStatus.Text = "Incomplete" Then
                RFSyncStatus.ForeColor = System.Drawing.Color.Red
            ElseIf JALVIRIOConstants.isMoreThanAWeekOld(myDS.Tables(0).Rows(0)("RFStatusDate").ToString) Then
                RFSyncStatus.ForeColor = System.Drawing.Color.Red
            End If
            'GSStatus Label
            GSStatus.ForeColor = System.Drawing.Color.Blue

            Dim sDateGS As String = myDS.Tables(0).Rows(0)("GSStatusDate").ToString
            If (blC.nz(sDateGS, "") = "") Then
                GSStatus.Text = myDS.Tables(0).Rows(0)("GSStatus").ToString
            Else
                ' Same labelling rule as the RF status, using the GS columns.
                GSStatus.Text = myDS.Tables(0).Rows(0)("GSStatus").ToString & " ( " & blC.displayUserTimeZone(sDateGS, Session("CID")) & " )"
            End If
            'GSStatus Color

            If Left(GSStatus.Text, Len("***")) = "***" Then
                GSStatus.ForeColor = System.Drawing.Color.Red
            ElseIf GSStatus.Text = "Incomplete" Then
                GSStatus.ForeColor = System.Drawing.Color.Red
            ElseIf JALVIRIOConstants.isMoreThanAWeekOld(myDS.Tables(0).Rows(0)("GSStatusDate").ToString) Then
                GSStatus.ForeColor = System.Drawing.Color.Red
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads the group checkboxes and each assigned/available list pair for the given user; CInt
    ''' throws if UID is blank or not numeric.
    ''' </summary>
    Private Sub LoadLists(ByVal UID As String)
        consoleBL.loadChildObject(Session("CID"), chkGroup, "User_Group", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyRFFile, "User_NotMyRFFile", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstMyRFFile, "User_MyRFFile", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyGSJob, "User_NotMyGSJob", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstMyGSJob, "User_MyGSJob", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyFCFile, "User_NotMyFCFile", CInt(UID), "")
        consoleBL.loadChildObject(Session("CID"), lstMyFCFile, "User_MyFCFile", CInt(UID), "")
        ' The admin tab and its groups are loaded only for administrators, matching SaveRecord's
        ' admin update.
        If Session("Administrator") Then
            tabUserAdmin.Visible = True
            consoleBL.loadChildObject(Session("CID"), chkAdminGroup, "User_Admin", CInt(UID), "")
        End If
    End Sub

    ''' <summary>
    ''' Shows either the Change button or the password entry panel, never both; opening the panel
    ''' clears the Value attributes so the boxes render empty.
    ''' </summary>
    Private Sub ConfirmPWPanel(ByVal viewable As Boolean)
        btnChangeConsolePassword.Visible = Not viewable
        pnlConsolePasswordConfirm.Visible = viewable

        ConsolePassword.Enabled = viewable
        ConsolePasswordC.Enabled = viewable

        If (viewable) Then
            ConsolePassword.Attributes.Add("Value", "")
            ConsolePasswordC.Attributes.Add("Value", "")
        End If
    End Sub

    ''' <summary>
    ''' Switches between the list view and the detail editor.
    ''' </summary>
    Private Sub EditPanel(ByVal viewable As Boolean)
        pnlList.Visible = Not viewable
        pnlDetail.Visible = viewable
    End Sub

    ''' <summary>
    ''' Repeats SaveRecord's duplicate lookup with the current UID and name, opens the matching
    ''' archived record and opens the password panel; it expects that lookup to return at least one
    ''' row.
    ''' </summary>
    Private Sub loadDeletedUser()
        pnlUndelete.Visible = False
        LoadFields(CType(consoleBL.findDupJALVIRIOUser(UID.Text, Session("CID"), UserName.Text, "").Tables(0).Rows(0)("UID"), Integer), Session("CID"))
        ConfirmPWPanel(True)
    End Sub

    ''' <summary>
    ''' Reopens the archived record under its existing UID and name but blanks its personal data and
    ''' reloads every list with id 0, so the next save reuses the record with fresh details.
    ''' </summary>
    Protected Sub btnRecreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecreate.Click
        loadDeletedUser()
        '-----insure no personal data from old user is shared with the new file---
        DisplayName.Text = ""
        EMail.Text = ""
        RFDataPath.Text = ""
        RFMasterPassword.Text = ""
        GSPassword.Text = ""
        LastConnectDate.Text = ""
        DeletedDate.Text = ""
        DeviceName.Text = ""
        consoleBL.loadChildObject(Session("CID"), chkGroup, "User_Group", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyRFFile, "User_NotMyRFFile", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstMyRFFile, "User_MyRFFile", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyGSJob, "User_NotMyGSJob", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstMyGSJob, "User_MyGSJob", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstNotMyFCFile, "User_NotMyFCFile", 0, "")
        consoleBL.loadChildObject(Session("CID"), lstMyFCFile, "User_MyFCFile", 0, "")
        If Session("Administrator") Then
            tabUserAdmin.Visible = True
            consoleBL.loadChildObject(Session("CID"), chkAdminGroup, "User_Admin", 0, "")
        End If
        findGSStatus()
    End Sub

    ''' <summary>
    ''' Reopens the archived record with all its data; clearing DeletedDate means the next save
    ''' un-archives it.
    ''' </summary>
    Protected Sub btnRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        loadDeletedUser()
        DeletedDate.Text = ""
    End Sub

    Protected Sub btnDontGoToRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDontGoToRecord.Click
        pnlUndelete.Visible = False

    End Sub

    Protected Sub grdList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.SelectedIndexChanged
        ' Column 1 of the selected row holds the user id, converted implicitly from the cell text.
        LoadFields(grdList.SelectedRow.Cells(1).Text, Session("CID"))
    End Sub

    Protected Sub btnFilterList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterList.Click
        Session("SortExpression") = String.Empty
        ' A blank filter becomes "%" so the whole list is returned.
        getDataList(Session("SortExpression"), 0, blC.nz(FilterList.Text, "%"))

    End Sub

    Protected Sub btnFilterGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterGroup.Click
        Try
            ' Reloads only the group checkboxes with the typed filter, "%" when blank.
            consoleBL.loadChildObject(Session("CID"), chkGroup, "User_Group", CInt(UID.Text), blC.nz(FilterGroup.Text, "%"))
        Catch oException As Exception
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage &= strErr
                valUser.IsValid = False
            End If
        End Try

    End Sub

    Protected Sub btnFilterFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterFile.Click
        Try
            ' Reloads the available RF files with the filter, then passes it together with the
            ' user's assigned list to DeDupList.
            consoleBL.loadChildObject(Session("CID"), lstNotMyRFFile, "User_NotMyRFFile", CInt(UID.Text), blC.nz(FilterFile.Text, "%"))
            consoleBL.DeDupList(lstNotMyRFFile, lstMyRFFile)
        Catch oException As Exception
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage &= strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging
        lblInfo.Text = ""
        ' Passes FilterList.Text as typed, so a blank filter here is "" rather than the "%" used
        ' by btnFilterList.
        getDataList(Session("SortExpression"), e.NewPageIndex, FilterList.Text)
    End Sub
    Protected Sub grdList_Sorting(ByVal sender As Object, ByVal e As GridViewSortEventArgs) Handles grdList.Sorting
        ' Clicking the same column while ascending flips to DESC; any other click sets ASC, e.g.
        ' Name, Name, Name gives ASC, DESC, ASC.
        If CStr(Session("SortExpression")) = e.SortExpression AndAlso Me.SortDirection = "ASC" Then
            Me.SortDirection = "DESC"
        Else
            Me.SortDirection = "ASC"
        End If
        Session("SortExpression") = e.SortExpression.ToString()
        getDataList(Session("SortExpression"), 0, FilterList.Text)
    End Sub

    Protected Sub btnRFFileMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRFFileMoveRight.Click
        consoleBL.moveSelectedValues(lstNotMyRFFile, lstMyRFFile)
    End Sub
    Protected Sub btnRFFileMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRFFileMoveLeft.Click
        consoleBL.moveSelectedValues(lstMyRFFile, lstNotMyRFFile)
    End Sub
    Protected Sub btnGSJobMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGSJobMoveRight.Click
        consoleBL.moveSelectedValues(lstNotMyGSJob, lstMyGSJob)
    End Sub
    Protected Sub btnGSJobMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGSJobMoveLeft.Click
        consoleBL.moveSelectedValues(lstMyGSJob, lstNotMyGSJob)
    End Sub

    ''' <summary>
    ''' Sort direction kept in ViewState so it survives postbacks; it reads as an empty string until
    ''' the first sort.
    ''' </summary>
    Private Property SortDirection() As String
        Get
            If ViewState("SortDirection") Is Nothing Then
                ViewState("SortDirection") = String.Empty
            End If
            Return ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            ViewState("SortDirection") = value
        End Set
    End Property


    Protected Sub btnFilterJob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterJob.Click
        Try
            ' Reloads the available GS jobs with the filter, then passes that list and the user's
            ' assigned list to DeDupList.
            consoleBL.loadChildObject(Session("CID"), lstNotMyGSJob, "User_NotMyGSJob", CInt(UID.Text), blC.nz(FilterJob.Text, "%"))
            consoleBL.DeDupList(lstNotMyGSJob, lstMyGSJob)
        Catch oException As Exception
            blC.ProcessUnhandledException(oException, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage &= strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text inside the first pair of parentheses, e.g. "Done (abc)" gives "abc"; with
    ''' no match it returns an empty string.
    ''' </summary>
    Protected Function getDateOutOfDB(ByVal DBmessage As String) As String
        'Cutting down the message to look nicer.  The full message is in the database for other console messages.
        Dim dateRegex As New Regex("\(([^\)]+)\)")
        Dim strDate As String = dateRegex.Match(DBmessage).ToString().Replace("(", "").Replace(")", "")
        Return strDate
    End Function
    Protected Sub ddlPageSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlPageSize.SelectedIndexChanged
        ' The selected value is converted implicitly to the page size, and the grid rebinds at
        ' page 0 with the current filter.
        grdList.PageSize = ddlPageSize.SelectedValue
        getDataList(Session("SortExpression"), 0, FilterList.Text)
    End Sub

End Class
