Imports System.Configuration
Imports System.Web.Security
Imports System.Web.UI.WebControls

Partial Class Admin_Company
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    ''' <summary>
    ''' Two business-layer helpers that every handler uses: blC handles tracing, mail, uploads and
    ''' error formatting, and bl handles company and file data access.
    ''' </summary>
    Dim blC As New BL.JALVIRIOCommon
    Dim bl As New BL.JALVIRIOConsoleBL
    ''' <summary>
    ''' Handlers collect error text here. Each Finally block then shows any nonempty value through
    ''' the valUser validator, so the user sees a message instead of an error page.
    ''' </summary>
    Dim strErr As String = ""
    ''' <summary>
    ''' Debug tracing is on only when the DebugMode setting is exactly the string "1". btnSave_Click
    ''' reads the setting again with CBool.
    ''' </summary>
    Dim boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no arguments, SmtpClient takes its host and port from the application's mail
        ' configuration, so the label shows the configured outgoing server. It is disposed in
        ' Finally whether or not loading succeeds.
        Dim smtp As New System.Net.Mail.SmtpClient
        Try
            If Not IsPostBack Then
                Session("SortExpression") = String.Empty
                lblInfo.Text = ""
                ' The dropdown is filled from GetSystemTimeZones in its own order. loadFields
                ' relies on that order when it maps a stored zone Id to a dropdown index.
                For Each tz As TimeZoneInfo In TimeZoneInfo.GetSystemTimeZones()
                    ddlTimeZone.Items.Add(New ListItem(tz.DisplayName, tz.Id))
                Next

                ' Only the first row of the company selected by the session CID is used.
                loadFields(bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0))
                txtConnectionString.Text = ConfigurationManager.ConnectionStrings("ADServer").ToString
                txtSMTPHost.Text = smtp.Host & ": " & smtp.Port
            End If
        Catch ex As Exception
            ' ProcessUnhandledException writes its message into strErr, which the Finally block
            ' below then displays.
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            smtp.Dispose()
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnSendEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendEmail.Click
        Dim strMSG As String = ""
        Try
            ' Sends a fixed test message to the typed address. strMSG receives whatever message
            ' the send reports.
            blC.SendMailMessage(txtEmail.Text, "", "", "Test email", "Test Outgoing Email", strMSG, "String", boolDebug, strDebugLocation)
            ' blC.nz chooses between the reported message and the success text for the label.
            lblSendEmail.Text = blC.nz(strMSG, "Email sent")
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try


    End Sub
    Protected Sub btnTestAD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestAD.Click
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("Company - btnTestAD_Click", boolDebug, strDebugLocation)

        blC.trace(" Membership.Providers", boolDebug, strDebugLocation)
        ' Uses the membership provider registered under the name "MembershipProvider" to check the
        ' typed credentials against the directory connection.
        Dim mp As MembershipProvider = Membership.Providers("MembershipProvider")
        blC.trace(" mp.ValidateUser - username: " _
                  & txtConnectionUserName.Text _
                  & " | password: " _
                  & blC.obfuscatePassword(txtConnectionPassword.Text),
                  boolDebug, strDebugLocation)
        ' ValidateUser returns a Boolean, so the label shows "True" or "False".
        lblTestAD.Text = mp.ValidateUser(txtConnectionUserName.Text, txtConnectionPassword.Text)
        blC.trace("  result: " & lblTestAD.Text, boolDebug, strDebugLocation)
    End Sub

    Protected Sub btnValidate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidate.Click
        Try
            ValidateFiles()
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The password panel appears only when ValidateFiles finds a file it cannot open. Confirming
    ''' hides the panel and reruns the whole check, this time with the password the admin typed.
    ''' </summary>
    Protected Sub btnConfirmPass_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfirmPass.Click
        pnlPassword.Visible = False
        ValidateFiles()
    End Sub

    Protected Sub btnCancelPass_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelPass.Click
        pnlPassword.Visible = False
    End Sub

    Sub SaveRecord()

        ' A blank or non-numeric retry count is replaced with 1 before saving. Without this, the
        ' value passed to the update would not be a number.
        If Not IsNumeric(txtNumRetry.Text) Or txtNumRetry.Text = "" Then txtNumRetry.Text = 1

        ' Folder paths pass through updateFolderName here. ValidateFiles applies the same step to
        ' the stored path, so later checks see the form that was saved.
        bl.updJALVIRIOCompany(Session("CID").ToString, CompanyName.Text, DomainName.Text, 0, ddlRFAllowNoEnc.SelectedValue, blC.updateFolderName(RFMPRPath.Text), blC.updateFolderName(RFPVTPath.Text),
                    RFPVTPass.Text, blC.updateFolderName(RFServerFilePath.Text), RFServerMP.Text, "", 0,
                    "", DistArchive.Text, CInt(ddlAuthType.SelectedValue), ddlTimeZone.SelectedValue, OverwriteFiles.Checked, chkCheckDeviceName.Checked,
                    chkSendEmail.Checked, txtFCCommand.Text, blC.nz(txtNumRetry.Text, 0), blC.nz(txtBackupCount.Text, 0))
        ' Reloading from the database makes the form show the stored values. It also reruns the
        ' time display and the path and password checks in VerifyValues.
        loadFields(bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0))
        lblInfo.Text = "Your data for '" & CompanyName.Text & "' has been saved."
    End Sub

    Sub ValidateFiles()
        Dim validFlag As Boolean
        Dim i As Integer
        Dim currFileName As String
        ' Cleared first so that only the first failing file in this pass is recorded and prompted
        ' for.
        txtRFFileName.Text = ""
        Dim currComp As DataRow = bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)
        Dim currPub As String = currComp("RFServerMP").ToString
        ' An empty Server Master Password box falls back to the stored value, so files are checked
        ' against the saved password.
        RFServerMP.Text = blC.nz(RFServerMP.Text, currPub)
        Dim filePath As String = blC.updateFolderName(currComp("RFServerFilePath").ToString)

        ' Lists every file record of the current company. Each record's FileName is joined
        ' directly to the normalised folder path.
        Dim currFiles As DataTable = bl.selRFFile(0, Session("CID"), "").Tables(0)
        For i = 0 To currFiles.Rows.Count - 1
            validFlag = False
            ' A record whose file is missing on disk counts as valid. Only files that exist are
            ' opened with a password.
            currFileName = currFiles.Rows(i)("FileName").ToString
            ' only Validate if the file exists
            If Not System.IO.File.Exists(filePath & currFileName) Then
                ' file not found  - nothing to validate
                validFlag = True
            Else ' If File Exists
                ' check if the Company Master Password (CMP) is the same as the MP
                ' check the Company Master Password
                If currPub <> RFServerMP.Text Then
                    ' When the typed Server Master Password differs from the stored one, the file
                    ' is first tried with the stored password. If that works, transferFile
                    ' rewrites it in place under the new password.
                    validFlag = bl.ValidateFile(Session("CID"), valUser, filePath, currFileName, currPub)
                    If validFlag Then
                        bl.transferFile(filePath, filePath, currFileName, CDate(System.IO.File.GetLastWriteTime(filePath & currFileName).ToString), currPub, RFServerMP.Text, False, False, True, boolDebug, strDebugLocation)
                    End If
                End If
                ' check if the password entered by the Admin is the right one
                If passwordField.Text <> "" Then
                    ' The admin-entered password overrides the earlier result. If the stored
                    ' password worked but the typed one fails, validFlag becomes False again and
                    ' the last check with the current password decides.
                    validFlag = bl.ValidateFile(Session("CID"), valUser, filePath, currFileName, passwordField.Text)
                    If validFlag Then
                        bl.transferFile(filePath, filePath, currFileName, CDate(System.IO.File.GetLastWriteTime(filePath & currFileName).ToString), passwordField.Text, RFServerMP.Text, False, False, True, boolDebug, strDebugLocation)
                    End If
                End If
                'Validate with MP
                If Not validFlag Then
                    ' Last attempt, with the password now in the box. A file already rewritten
                    ' under it passes here.
                    validFlag = bl.ValidateFile(Session("CID"), valUser, filePath, currFileName, RFServerMP.Text)
                End If
            End If
            ' Only the first invalid file is shown, because txtRFFileName is filled once. After
            ' confirming, the next pass reaches any later failing files.
            If Not validFlag And txtRFFileName.Text = "" Then
                pnlPassword.Visible = True
                txtRFFileName.Text = currFileName
                lblFilePassword.Text = "The Master Password for one or more Files does not match the Server Master Password.<br /><br />" _
                    & "Please enter the Master Password for this file ( " & currFileName & " ): "
            End If

        Next
        ' Clears any validator error at the end, so a successful pass removes an earlier message.
        valUser.ErrorMessage = ""
        valUser.IsValid = True

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            boolDebug = CBool(ConfigurationManager.AppSettings("DebugMode"))
            strDebugLocation = ConfigurationManager.AppSettings("DebugLocation")
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("Company - btnSave_Click", boolDebug, strDebugLocation)

            Dim MasterPassword As String
            Dim intRetention As Integer
            ' Key uploads happen only when the session has the RFConsole flag.
            If Session("RFConsole") Then
                ' Right(...,7) keeps the last seven characters of the client file name. For
                ' example, "keys\pub.rfk" gives "pub.rfk", and the upload is saved under that
                ' fixed name in the configured folder.
                MasterPassword = Right(UploadPUB.PostedFile.FileName, 7)
                ' A zero-length stream means no file was chosen, so the upload is skipped silently
                ' instead of being reported as an invalid name.
                If UploadPUB.PostedFile.InputStream.Length > 0 Then
                    If MasterPassword = "pub.rfk" Then
                        blC.UploadFile(UploadPUB, blC.updateFolderName(RFMPRPath.Text) & MasterPassword)
                    Else
                        strErr = strErr & "<br/> pub.rfk - Invalid File Name or Type."
                    End If
                End If

                MasterPassword = Right(UploadPVT.PostedFile.FileName, 7)
                If UploadPVT.PostedFile.InputStream.Length > 0 Then
                    If MasterPassword = "pvt.rfk" Then
                        blC.UploadFile(UploadPVT, blC.updateFolderName(RFPVTPath.Text) & MasterPassword)
                    Else
                        strErr = strErr & "<br/> pvt.rfk - Invalid File Name or Type."
                    End If
                End If
            End If
            ' Rejects non-numeric text and fractions. "2.5" gives Val 2.5, Mod 1 = 0.5, so an
            ' error is added. "30" passes and is then checked against 1..365.
            If Not IsNumeric(DistArchive.Text) Or Math.Abs(Val(DistArchive.Text) Mod 1) <> 0 Then
                strErr = strErr & "<br/> Disribution Archive Days must be an integer value."
            Else
                intRetention = Integer.Parse(DistArchive.Text)
                If intRetention < 1 Or intRetention > 365 Then
                    strErr = strErr & "<br/> Disribution Archive Days must be an integer value between 1 and 365."
                End If
            End If

            ' The admin-entered file password is cleared before saving, so it cannot affect a
            ' later ValidateFiles run.
            passwordField.Text = ""
            ' Nothing is written if any upload or archive-days check added an error.
            If strErr = "" Then
                SaveRecord()
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub


    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            Response.Redirect("~/Admin/Admin.aspx")
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Sub loadFields(ByVal currComp As DataRow)

        ' The stored TimeZone is expected to be a TimeZoneInfo Id, the same value Page_Load uses
        ' for each dropdown item.
        Dim timeZoneID As String = currComp("TimeZone")
        ' Each tab's visibility follows a console flag held in the session.
        tabRoboForm.Visible = Session("RFConsole")
        tabGalraTro.Visible = Session("GSConsole")
        tabFileCollaboration.Visible = Session("FCConsole")
        CID.Text = currComp("CID").ToString
        CompanyName.Text = currComp("CompanyName").ToString
        DomainName.Text = currComp("DomainName").ToString
        ' loadFields also runs after every save, so the two fixed choices are added only on the
        ' first call to avoid duplicates.
        If ddlRFAllowNoEnc.Items.Count = 0 Then
            ddlRFAllowNoEnc.Items.Add("False")
            ddlRFAllowNoEnc.Items.Add("True")
        End If
        ddlRFAllowNoEnc.SelectedValue = blC.nz(currComp("RFAllowNoEnc").ToString, "False")
        RFMPRPath.Text = currComp("RFMPRPath").ToString
        RFPVTPath.Text = currComp("RFPVTPath").ToString
        RFPVTPass.Text = currComp("RFPVTPass").ToString
        RFServerFilePath.Text = currComp("RFServerFilePath").ToString
        RFServerMP.Text = currComp("RFServerMP").ToString
        DistArchive.Text = currComp("DistArchive").ToString
        ' Fills the authentication-type dropdown and selects the company's ATID.
        bl.loadChildObject(Session("CID"), ddlAuthType, "AuthType", CInt(currComp("ATID").ToString), "")
        Dim strOnlineAPI As String = ConfigurationManager.AppSettings("GSOnlineAPI")
        ' Authentication type is locked only when the GS console flag is set and the GSOnlineAPI
        ' setting equals one specific address.
        If Session("GSConsole") And strOnlineAPI = "http://online.example/API/" Then
            ddlAuthType.Enabled = False
        Else
            ddlAuthType.Enabled = True
        End If

        ' These columns arrive as text such as "True". VB converts that text to the Boolean that
        ' Checked needs.
        OverwriteFiles.Checked = currComp("OverwriteFiles").ToString
        chkCheckDeviceName.Checked = currComp("CheckDeviceName").ToString
        chkSendEmail.Checked = currComp("SendEmail").ToString
        txtFCCommand.Text = currComp("FCCommand").ToString
        txtNumRetry.Text = currComp("NumRetry").ToString
        txtBackupCount.Text = currComp("BackupCount").ToString

        Try
            ' The index in GetSystemTimeZones equals the dropdown index because the dropdown was
            ' filled from that list in order. An unknown Id throws TimeZoneNotFoundException and
            ' selects the server's local zone instead.
            ddlTimeZone.SelectedIndex = TimeZoneInfo.GetSystemTimeZones.IndexOf(TimeZoneInfo.FindSystemTimeZoneById(timeZoneID))
        Catch ex As TimeZoneNotFoundException
            'Time zone in profile is not valid any more. Maybe DB has been changed after profile save.
            'Fallback to default
            ddlTimeZone.SelectedIndex = TimeZoneInfo.GetSystemTimeZones.IndexOf(TimeZoneInfo.Local)
        End Try
        calculateTime()

        VerifyValues()
    End Sub
    Sub VerifyValues()

        ' Every status label starts blue and turns red unless VerifyInfo returns exactly
        ' "Verified". Any other text is shown as the reason.
        lblDomainValid.ForeColor = Drawing.Color.Blue
        lblRFMPRPathValid.ForeColor = Drawing.Color.Blue
        lblRFPVTPathValid.ForeColor = Drawing.Color.Blue
        lblRFServerFilePathValid.ForeColor = Drawing.Color.Blue

        ' Checks that the public key file pub.rfk is at the saved folder. The private key check
        ' below follows the same pattern.
        lblRFMPRPathValid.Text = bl.VerifyInfo("File", RFMPRPath.Text, "pub.rfk")
        If lblRFMPRPathValid.Text <> "Verified" Then
            lblRFMPRPathValid.ForeColor = Drawing.Color.Red
        End If

        lblRFPVTPathValid.Text = bl.VerifyInfo("File", RFPVTPath.Text, "pvt.rfk")
        If lblRFPVTPathValid.Text <> "Verified" Then
            lblRFPVTPathValid.ForeColor = Drawing.Color.Red
        End If

        ' The server file path is checked as a directory, with no file name.
        lblRFServerFilePathValid.Text = bl.VerifyInfo("Directory", RFServerFilePath.Text, "")
        If lblRFServerFilePathValid.Text <> "Verified" Then
            lblRFServerFilePathValid.ForeColor = Drawing.Color.Red
        End If

        lblRFPVTPassValid.Text = bl.VerifyInfo("Password", RFPVTPass.Text, "")
        If lblRFPVTPassValid.Text <> "Verified" Then
            lblRFPVTPassValid.ForeColor = Drawing.Color.Red
        End If

        lblRFServerMPValid.Text = bl.VerifyInfo("Password", RFServerMP.Text, "")
        If lblRFServerMPValid.Text <> "Verified" Then
            lblRFServerMPValid.ForeColor = Drawing.Color.Red
        End If

    End Sub
    Protected Sub ddlTimeZone_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' SelectedIndex is -1 when nothing is selected. The time is then not recalculated, since
        ' there is no zone Id to convert to.
        If ddlTimeZone.SelectedIndex >= 0 Then
            calculateTime()
        End If
    End Sub

    Private Sub calculateTime()
        Dim myLocalTime As DateTime = DateTime.Now
        ' Converts the current server time from the server's local zone into the selected zone.
        ' For example, 12:00 on a UTC server with a UTC+2 zone selected gives 14:00.
        Dim myServerTime As DateTime = TimeZoneInfo.ConvertTimeBySystemTimeZoneId(myLocalTime, TimeZoneInfo.Local.Id, ddlTimeZone.SelectedValue)
        lblServerTime.Text = "Server Time: " & myLocalTime.ToString
        lblMyTime.Text = "Your Time: " & myServerTime.ToString
    End Sub

End Class
