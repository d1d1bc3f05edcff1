' Drives the installer wizard's page-to-page movement: the Back, Next and Cancel buttons all route
' through tabNavigation, which validates the current page, picks the target page (skipping one
' when validateTab reports it unneeded), and then re-runs itself with "Display" to set button
' states and progress. Tab-header clicks are blocked by the Selecting handler unless a button has
' cleared boolCancelTabChange first. Reaching the second-last page builds the confirmation text,
' and pressing Next there runs the installation. boolAutoClose lets the form close without the
' exit prompt once the last page's Close is pressed.
Imports CALRAZO.Common
Imports CALRAZO.IIS.WebServer
Imports CALRAZO.WinHTTP.WinHttpRequest
Imports System.ServiceProcess
Imports System.Management
Imports TNIO = Trinet.Core.IO.Ntfs.NtfsStream
Imports Microsoft.Web.Administration
Imports Microsoft.Win32

Partial Public Class Wizard
Inherits System.Windows.Forms.Form


#Region "Navigation"

    ''' <summary>
    ''' Manage how the tabs (and thus the wizard) appear and what it does.
    ''' </summary>
    ''' <param name="strDirection">Either 'Display' 'Previous' or 'Next' 
    ''' depending on what you want to occur.</param>
    Private Sub tabNavigation(ByVal strDirection As String)

        Dim intTab As Integer
        Dim boolResult As Boolean

        boolInstallRunning = False

        ' intTab is the 1-based page position, which relies on each page's TabIndex matching its
        ' position in TabPages.
        intTab = tabWizard.SelectedTab.TabIndex + 1
        Select Case strDirection
            Case "Display"
                Select Case intTab '=== SPECIAL CASES
                    Case 1
                        btnBack.Enabled = False
                        btnNext.Text = "Next >"
                    ' Select Case takes the first matching case, so on a two-page wizard the
                    ' first-page case wins over this one.
                    Case tabWizard.TabCount - 1 'This is the 2nd-last stage by default
                        btnBack.Enabled = True
                        btnNext.Text = "Finish"
                        getConfirmation()
                        txtConfirm.Text = strConfirm
                    Case tabWizard.TabCount ''This is the last stage by default
                        btnCancel.Enabled = False
                        btnBack.Enabled = False
                        btnNext.Text = "Close"
                    Case Else
                        btnBack.Enabled = True
                        btnNext.Text = "Next >"
                End Select
                ' Progress follows the page position, e.g. the fourth page (intTab 4) sets the bar
                ' to 3.
                prgInstall.Value = intTab - 1
            Case "Previous"
                ' TabPages(intTab - 2) is the previous page; when validateTab says that page isn't
                ' needed, intTab drops by one so the page before it is selected instead.
                If Not validateTab(intTab - 2) Then intTab = intTab - 1
                tabWizard.SelectedTab = tabWizard.TabPages(intTab - 2)
                tabNavigation("Display")

            Case "Next"
                ' Pressing Next on the second-last page starts the installation instead of moving
                ' on.
                If intTab = (tabWizard.TabCount - 1) Then
                    'Special Case: Start Installation'
                    btnBack.Enabled = False
                    ' All three buttons stay disabled while runInstall executes and are re-enabled
                    ' whatever its result, so a failed install leaves the user on the confirmation
                    ' page with Back available.
                    btnNext.Enabled = False
                    btnCancel.Enabled = False
                    boolResult = runInstall()
                    btnBack.Enabled = True
                    btnNext.Enabled = True
                    btnCancel.Enabled = True
                    If boolResult Then
                        ' As a 0-based index, intTab is the page after the current one, i.e. the
                        ' completion page.
                        tabWizard.SelectedTab = tabWizard.TabPages(intTab) 'Installation Complete'
                        tabNavigation("Display")
                        CALRAZO.Common.trace(" runInstall - Success", boolDebug, strDebugLocation)
                        CALRAZO.Common.trace(" ", boolDebug, strDebugLocation)
                    Else
                        'Installation Failed'
                        CALRAZO.Common.trace(" runInstall - Failed", boolDebug, strDebugLocation)
                        CALRAZO.Common.trace(" ", boolDebug, strDebugLocation)
                    End If

                ElseIf intTab = tabWizard.TabCount Then
                    ' Setting boolAutoClose first makes Wizard_FormClosing skip its exit prompt.
                    boolAutoClose = True
                    Me.Close()
                Else
                    'Check Validations'
                    Select Case tabWizard.SelectedTab.TabIndex
                        ' These cases use the 0-based TabIndex, so case 1 is the second page; any
                        ' Exit Sub leaves the page unchanged and skips the Display refresh.
                        Case 1
                            ''Special Revalidation - Check if User still wants to continue.'
                            If Not ValidateEnvironment() Then
                                ' Only a No answer stops navigation; Yes falls through to the
                                ' normal page change.
                                Select Case MsgBox("If you are certain that yor Server installtion meets the prerequisites, then you can continue." + vbCrLf + vbCrLf + _
                                    "Are you certain you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Console Prerequisites")
                                    Case MsgBoxResult.No
                                        Exit Sub
                                End Select
                            End If
                        Case 2
                            ''Special Revalidation - Check the ConsoleType selection again
                            If Not validateConsoleType() Then Exit Sub
                            ' The folder name is normalised and written back to the box before it
                            ' is validated, so the user sees the corrected value.
                            txtFolder.Text = updateFolderName(txtFolder.Text)
                            If Not validateFolder(txtFolder.Text) Then Exit Sub
                        Case 3
                            If Not validatePolicies() Then Exit Sub
                        Case 4
                            If Not validateSQLServer(ddlServerName.Text, "tempDB", txtUserID.Text, txtPassword.Text) Then Exit Sub
                        Case 5
                            If Not validateURL(txtRFOnlineAPI.Text) Then Exit Sub
                        Case 6
                    End Select

                    ' Example: on the fourth page (intTab 4), if validateTab(4) is False, intTab
                    ' becomes 5 and TabPages(5), the sixth page, is selected, skipping the fifth.
                    If Not validateTab(intTab) Then intTab = intTab + 1
                    tabWizard.SelectedTab = tabWizard.TabPages(intTab)
                End If
                tabNavigation("Display")

            ' An unrecognised direction changes nothing and only queues an error message for
            ' displayErr.
            Case Else
                strErr += vbNewLine + "This option not configured; please notify your system administrator."
        End Select


    End Sub

    Private Sub tabWizard_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabWizard.Selecting
        ' While boolCancelTabChange is True every tab change is cancelled, which stops users
        ' jumping between pages by clicking tab headers.
        Try : e.Cancel = boolCancelTabChange
        Catch ex As Exception : strErr += vbNewLine + ex.Message : Finally : displayErr() : End Try
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        strErr = ""
        Try
            ' The flag is cleared only for the duration of tabNavigation so its own SelectedTab
            ' assignments pass the Selecting handler, and the Finally block restores it even if
            ' navigation throws.
            boolCancelTabChange = False
            tabNavigation("Previous")
        Catch ex As Exception : strErr += vbNewLine + ex.Message : Finally : boolCancelTabChange = True : displayErr() : End Try
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        strErr = ""
        Try
            boolCancelTabChange = False
            tabNavigation("Next")
        Catch ex As Exception : strErr += vbNewLine + ex.Message : Finally : boolCancelTabChange = True : displayErr() : End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        strErr = ""
        Try
            ' Closing here still goes through Wizard_FormClosing, so the user is asked to confirm
            ' unless boolAutoClose is set.
            Me.Close()
        Catch ex As Exception : strErr += vbNewLine + ex.Message : Finally : displayErr() : End Try
    End Sub
    Private Sub Wizard_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        strErr = ""
        Try
            If Not boolAutoClose Then 'The Console Install is complete (or close was clicked on the last page) - Close without prompting.'
                ' DefaultButton2 makes No the default answer, and anything other than Yes cancels
                ' the close.
                If MsgBox("The installation is not yet complete. Are you sure you want to exit?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Valrabex Management Console Installer") <> MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception : strErr += vbNewLine + ex.Message : Finally : displayErr() : End Try
    End Sub

#End Region

End Class
