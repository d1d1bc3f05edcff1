' Keeps a company's list of stored files, shown as a grid in pnlList with a detail form in
' pnlDetail. getDataList fills the grid, a selected row loads into the form through LoadFields and
' LoadRFFile, and SaveRecord writes the form back. Saving checks the file name, stores any upload
' in the directory from GetDefaultDirectory and then validates the file. When validation reports
' that one cannot-open message, pnlPassword asks for a master password and btnConfirmPass_Click
' finishes the save. Revoking is a save with RevokeDate set and validation skipped. Each handler
' gathers errors in strErr and shows them through valUser in its Finally block, while sort state
' lives in Session("SortExpression") and the view-state SortDirection.
Imports System
Imports System.Configuration.ConfigurationManager
Imports System.Data
Imports System.Web.UI
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.IO

Partial Public Class Admin_RFFile
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Dim blC As New BL.JALVIRIOCommon
    Dim bl As New BL.JALVIRIOConsoleBL
    ''' <summary>
    ''' Tracing is on only when the DebugMode setting is exactly "1". Every blC.trace call on the
    ''' page passes this flag together with strDebugLocation.
    ''' </summary>
    Dim boolDebug As Boolean = AppSettings("DebugMode") = "1"
    Dim strDebugLocation As String = AppSettings("DebugLocation")
    ''' <summary>
    ''' Holds the error text for the current request. SaveRecord and the exception handlers fill it,
    ''' and each handler's Finally block copies a non-empty value into valUser and marks it invalid.
    ''' </summary>
    Dim strErr As String = ""

    ''' <summary>
    ''' Second half of a save that SaveRecord stopped to ask for a password. The typed master
    ''' password goes to bl.ValidateFile, and on success the same transferFile and updRFFile calls
    ''' that SaveRecord makes are repeated here.
    ''' </summary>
    Protected Sub btnConfirmPass_Click(sender As Object, e As EventArgs) Handles btnConfirmPass.Click
        Dim masterpassword As String
        masterpassword = passwordField.Text
        ' The file name is checked again because the text box is posted back with the password and
        ' may have changed since SaveRecord ran.
        If Not IsPlainFileName(FileName.Text) Then
            valUser.ErrorMessage = "Invalid File Name."
            valUser.IsValid = False
            Return
        End If
        If Not bl.ValidateFile(Session("CID"), valUser, GetDefaultDirectory, FileName.Text, masterpassword) Then
            ' On a mismatch the password box is cleared and pnlPassword stays visible, so the user
            ' can try again.
            valUser.ErrorMessage = "Master Password does not match File. Please try again."
            passwordField.Text = ""
        Else
            ' The company record's RFServerMP value and the file's last write time, as a string,
            ' go along with the typed password.
            bl.transferFile(GetDefaultDirectory, GetDefaultDirectory, FileName.Text, File.GetLastWriteTime(GetDefaultDirectory & FileName.Text).ToString, masterpassword, bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)("RFServerMP").ToString, False, True, True, boolDebug, strDebugLocation)
            bl.updRFFile(FID.Text, Session("CID"), blC.updateFolderName(FilePath.Text), FileName.Text, Description.Text, LatestFileDate.Text, blC.saveTime(IssueDate.Text, Session("CID")), blC.saveTime(RevokeDate.Text, Session("CID")), bl.getSelectedValues(chkGroup, False))
            pnlPassword.Visible = False
            ' getDataList also hides pnlDetail, so a successful confirm returns the user to the
            ' list.
            getDataList(Session("SortExpression"), 0)
            lblInfo.Text = "Your data for RoboForm File '" & FileName.Text & "' has been saved."
        End If
    End Sub

    Protected Sub btnCancelPass_Click(sender As Object, e As EventArgs) Handles btnCancelPass.Click
        passwordField.Text = ""
        pnlPassword.Visible = False
    End Sub

    ''' <summary>
    ''' Returns True only when updRFFile has run. DeleteRecord passes False to skip validation, and
    ''' then masterpassword stays empty, so no transferFile call happens on a revoke.
    ''' </summary>
    Function SaveRecord(Optional boolValFile As Boolean = True) As Boolean
        Dim masterpassword As String = ""
        SaveRecord = False

        If Not IsPlainFileName(FileName.Text) Then
            strErr = "Invalid File Name."
            Return False
        End If

        ' The upload is stored only when the posted stream has bytes, so saving without picking a
        ' file keeps whatever file is already in the directory.
        If UploadFile.PostedFile.InputStream.Length > 0 Then
            blC.trace(" UploadFile", boolDebug, strDebugLocation)
            blC.UploadFile(UploadFile, blC.updateFolderName(GetDefaultDirectory) & FileName.Text)
        End If

        ' The save stops here when an earlier step of this request has already put an error in
        ' strErr.
        If strErr = "" Then

            If boolValFile Then
                blC.trace("  bl.ValidateFile", boolDebug, strDebugLocation)
                If Not bl.ValidateFile(Session("CID"), valUser, GetDefaultDirectory, FileName.Text, masterpassword) Then
                    If File.Exists(blC.updateFolderName(GetDefaultDirectory) & FileName.Text) Then
                        ' Only this exact message, built from GetDefaultDirectory and the file
                        ' name, opens the password prompt. Any other wording from validation
                        ' becomes an ordinary error instead.
                        If valUser.ErrorMessage = "Can not open file '" & GetDefaultDirectory & FileName.Text & "' Reason: The system cannot find the file specified or invalid Server Master Password." Then
                            ' The validator is reset so that no error shows beside the password
                            ' panel. Returning False keeps btnSave_Click from refreshing the list,
                            ' so the detail form stays open.
                            valUser.ErrorMessage = ""
                            valUser.IsValid = True
                            pnlPassword.Visible = True
                            Return False
                        Else
                            strErr = valUser.ErrorMessage
                            Return False
                        End If
                    Else
                        ' The record points to a missing file, so the delete panel is offered with
                        ' btnKeepFile hidden. The user is left with remove or cancel.
                        strErr = "File does not exist on Server."
                        pnlDelete.Visible = True
                        lblDelete.Text = "File will be removed from list"
                        btnKeepFile.Visible = False
                        Return False
                    End If
                End If
            End If

            If masterpassword <> "" Then
                blC.trace("  bl.transferFile", boolDebug, strDebugLocation)
                bl.transferFile(GetDefaultDirectory, GetDefaultDirectory, FileName.Text, File.GetLastWriteTime(GetDefaultDirectory & FileName.Text).ToString, masterpassword, bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)("RFServerMP").ToString, False, True, True, boolDebug, strDebugLocation)
            End If
            blC.trace("  bl.updRFFile", boolDebug, strDebugLocation)

            bl.updRFFile(FID.Text, Session("CID"), blC.updateFolderName(FilePath.Text), FileName.Text, Description.Text, LatestFileDate.Text, blC.saveTime(IssueDate.Text, Session("CID")), blC.saveTime(RevokeDate.Text, Session("CID")), bl.getSelectedValues(chkGroup, False))
            SaveRecord = True
        End If

    End Function


    ''' <summary>
    ''' Save flow: fill in a default file name, check for a duplicate record, then call SaveRecord.
    ''' The list is refreshed only when SaveRecord reports success.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("Passcard - btnSave_Click", boolDebug, strDebugLocation)
        Try
            blC.trace(" findDupRFFile", boolDebug, strDebugLocation)
            ' Path.GetFileName drops any client directory part of the uploaded name, so
            ' "C:\docs\a.rfp" becomes "a.rfp".
            If FileName.Text = "" And UploadFile.PostedFile.FileName <> "" Then
                FileName.Text = Path.GetFileName(UploadFile.PostedFile.FileName)
            End If

            ' A matching record for this name switches to pnlUndelete instead of saving.
            ' btnRestore and btnRecreate then use the first row of the same lookup.
            If bl.findDupRFFile(FID.Text, Session("CID"), FileName.Text).Tables(0).Rows.Count > 0 Then
                pnlUndelete.Visible = True
            Else
                blC.trace(" SaveRecord", boolDebug, strDebugLocation)
                If SaveRecord() Then
                    getDataList(Session("SortExpression"), 0)
                    lblInfo.Text = "Your data for RoboForm File '" & FileName.Text & "' has been saved."
                End If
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

    ''' <summary>
    ''' A revoke is an ordinary save with RevokeDate stamped to the current time in the company's
    ''' time zone and file validation skipped. The delete panel closes whether or not the save
    ''' succeeds.
    ''' </summary>
    Sub DeleteRecord()
        pnlPassword.Visible = False
        RevokeDate.Text = blC.displayUserTimeZone(Now, Session("CID"))
        If SaveRecord(False) Then
            getDataList(Session("SortExpression"), 0)
        End If
        pnlDelete.Visible = False
    End Sub

    Protected Sub btnRemoveFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveFile.Click
        ' The server file is deleted only when the name passes IsPlainFileName and the file
        ' exists. The record is revoked in either case.
        If IsPlainFileName(FileName.Text) AndAlso File.Exists(blC.updateFolderName(GetDefaultDirectory) & FileName.Text) Then
            File.Delete(blC.updateFolderName(GetDefaultDirectory) & FileName.Text)
        End If
        DeleteRecord()
        lblInfo.Text = "RoboForm File '" & FileName.Text & "' has been removed from the Server and Revoked."
    End Sub

    Protected Sub btnKeepFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKeepFile.Click
        DeleteRecord()
        lblInfo.Text = "RoboForm File '" & FileName.Text & "' has been Revoked."
    End Sub

    Protected Sub btnCancelDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelDelete.Click
        pnlDelete.Visible = False
    End Sub

    Protected Sub ddlFilePath_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlFilePath.SelectedIndexChanged
        ' Copies the chosen directory into FilePath, which is the value SaveRecord actually saves.
        FilePath.Text = ddlFilePath.SelectedValue
    End Sub

    Protected Sub btnEditFilePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditFilePath.Click
        ' Swaps the directory drop-down for the free-text FilePath box.
        pnlFilePath.Visible = False
        FilePath.Visible = True
    End Sub

    Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        pnlDelete.Visible = True
        lblDelete.Text = "Would you like to remove this File from the Server?"
    End Sub

    ''' <summary>
    ''' Opens the existing matching record and blanks its revoke date on the form only. Nothing is
    ''' stored until Save is pressed.
    ''' </summary>
    Protected Sub btnRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        pnlUndelete.Visible = False
        LoadFields(bl.findDupRFFile(FID.Text, Session("CID"), FileName.Text).Tables(0).Rows(0)("FID"), Session("CID"))
        RevokeDate.Text = ""
    End Sub

    Protected Sub btnRecreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecreate.Click
        pnlUndelete.Visible = False
        ' boolRecreate makes LoadRFFile keep the existing record's FID, name and description while
        ' clearing its dates and group choices.
        LoadFields(bl.findDupRFFile(FID.Text, Session("CID"), FileName.Text).Tables(0).Rows(0)("FID"), Session("CID"), True)
    End Sub

    Protected Sub btnDontGoToRecord_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDontGoToRecord.Click
        pnlUndelete.Visible = False
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace(" Passcard - btnSave_Click", boolDebug, strDebugLocation)
            ' Sorting is reset and the list is filled only on the first request. Postbacks rely on
            ' the grid's own state.
            If Not IsPostBack Then
                Session("SortExpression") = String.Empty
                getDataList(Session("SortExpression"), 0)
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

    ' ---------------------------------------------------------------------------------------------------
    ' Control Code
    ' ---------------------------------------------------------------------------------------------------

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            EditPanel(False)
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click

        Try
            lblInfo.Text = ""
            EditPanel(True)
            LoadRFFile(Nothing)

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
    ''' Nothing gives a blank new record with FID 0, with Delete and History hidden. A row fills the
    ''' form from its columns, and boolRecreate clears the dates and groups instead of loading them.
    ''' </summary>
    Private Sub LoadRFFile(ByVal currRFF As DataRow, Optional boolRecreate As Boolean = False)
        pnlFilePath.Visible = True
        FilePath.Visible = False
        If currRFF Is Nothing Then
            ' FID 0 marks the form as a new record for updRFFile and findDupRFFile.
            FID.Text = 0
            FilePath.Text = ""
            FileName.Text = ""
            bl.loadChildObject(Session("CID"), ddlFilePath, "FilePath", 0, "")
            Description.Text = ""
            LatestFileDate.Text = ""
            IssueDate.Text = ""
            RevokeDate.Text = ""
            bl.loadChildObject(Session("CID"), chkGroup, "RFFile_Group", 0, "")
            btnDelete.Visible = False
            btnHistory.Visible = False

        Else
            FID.Text = currRFF("FID").ToString
            ' The directory drop-down is refilled before SelectedValue is set below, so the stored
            ' path can match one of its items.
            bl.loadChildObject(Session("CID"), ddlFilePath, "FilePath", 0, "")
            FileName.Text = currRFF("FileName").ToString
            Description.Text = currRFF("Description").ToString
            If boolRecreate Then
                LatestFileDate.Text = ""
                IssueDate.Text = ""
                RevokeDate.Text = ""
                bl.loadChildObject(Session("CID"), chkGroup, "RFFile_Group", 0, "")
                btnDelete.Visible = False
            Else
                FilePath.Text = currRFF("FilePath").ToString
                ddlFilePath.SelectedValue = currRFF("FilePath").ToString
                LatestFileDate.Text = currRFF("LatestFileDate").ToString
                ' Dates are shown through displayUserTimeZone for the company. SaveRecord turns
                ' them back with saveTime before storing.
                IssueDate.Text = blC.displayUserTimeZone(currRFF("IssueDate").ToString, Session("CID"))
                RevokeDate.Text = blC.displayUserTimeZone(currRFF("RevokeDate").ToString, Session("CID"))
                ' Passing the record's FID lets the group list check the groups already linked to
                ' this file.
                bl.loadChildObject(Session("CID"), chkGroup, "RFFile_Group", currRFF("FID").ToString, "")
                btnDelete.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the first row that selRFFile returns. When no row comes back, an exception is raised
    ''' and the calling handler's Catch reports it.
    ''' </summary>
    Sub LoadFields(ByVal FileID As Integer, ByVal CID As Integer, Optional boolRecreate As Boolean = False)
        lblInfo.Text = ""
        EditPanel(True)
        LoadRFFile(bl.selRFFile(FileID, CID, "").Tables(0).Rows(0), boolRecreate)
    End Sub

    Private Sub EditPanel(ByVal viewable As Boolean)
        pnlList.Visible = Not viewable
        pnlDetail.Visible = viewable
    End Sub

    Protected Sub btnFilterList_Click(sender As Object, e As EventArgs) Handles btnFilterList.Click
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - btnFilterList_Click", boolDebug, strDebugLocation)
        Try
            Session("SortExpression") = String.Empty
            ' Sorting is cleared and the grid goes back to page 0 for the new filter. Paging and
            ' sorting later pass FilterList.Text directly, without blC.nz.
            getDataList(Session("SortExpression"), 0, blC.nz(FilterList.Text, "%"))
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnFilterGroup_Click(sender As Object, e As EventArgs) Handles btnFilterGroup.Click
        Dim ex As Exception

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - btnFilterGroup_Click", boolDebug, strDebugLocation)
        Try
            ' Only the group checklist is reloaded, for the current FID, so the other detail
            ' fields keep their values.
            bl.loadChildObject(Session("CID"), chkGroup, "RFFile_Group", FID.Text.ToString, blC.nz(FilterGroup.Text, "%"))
        Catch ex
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdList.SelectedIndexChanged
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - grdList_SelectedIndexChanged", boolDebug, strDebugLocation)
        Try
            ' Column 1 of the grid must hold the file id, because its text is converted to the
            ' Integer FileID parameter of LoadFields.
            LoadFields(grdList.SelectedRow.Cells(1).Text, Session("CID"))
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - grdList_PageIndexChanging", boolDebug, strDebugLocation)
        Try
            lblInfo.Text = ""
            getDataList(Session("SortExpression"), e.NewPageIndex, FilterList.Text)
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_Sorting(ByVal sender As Object, ByVal e As GridViewSortEventArgs) Handles grdList.Sorting
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - grdList_Sorting", boolDebug, strDebugLocation)
        Try
            ' Clicking the same column while it is ascending switches to descending, and any other
            ' click sorts ascending. For example, FileName sorts ASC, then DESC, then ASC again,
            ' and a click on another column gives ASC.
            If CStr(Session("SortExpression")) = e.SortExpression AndAlso Me.SortDirection = "ASC" Then
                Me.SortDirection = "DESC"
            Else
                Me.SortDirection = "ASC"
            End If
            Session("SortExpression") = e.SortExpression
            getDataList(Session("SortExpression"), 0, FilterList.Text)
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
    ''' The grid data is requested with the view-state SortDirection. The method always shows the
    ''' list panel and hides the detail panel, so each caller that refreshes also leaves the detail
    ''' view.
    ''' </summary>
    Public Sub getDataList(ByVal SortExpression, ByVal PageIndex, Optional ByVal Filter = "")
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" Passcard - getDataList", boolDebug, strDebugLocation)
        lblInfo.Text = ""
        grdList.DataSource = bl.getSortableData(Session("CID"), "RFFile", SortExpression, SortDirection, 0, 0, Filter)
        grdList.PageIndex = PageIndex
        grdList.DataBind()
        ' lblCount shows Session("RFFileCount"), which nothing on this page assigns.
        lblCount.Text = Session("RFFileCount")
        pnlList.Visible = True
        pnlDetail.Visible = False
    End Sub

    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.Footer Then
            ' The footer page number is 1-based, so PageIndex 0 with 3 pages reads "Page: 1 of 3".
            e.Row.Cells(0).Text = "Page: " + (grdList.PageIndex + 1).ToString() + _
            " of " + grdList.PageCount.ToString()
        End If
    End Sub

    Private Property SortDirection() As String
        Get
            ' The first read stores an empty string, which never equals "ASC", so the first sort
            ' of any column is ascending.
            If (ViewState("SortDirection") Is Nothing) Then
                ViewState("SortDirection") = String.Empty
            End If

            Return ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            ViewState("SortDirection") = value
        End Set
    End Property

    Protected Sub btnHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHistory.Click
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace(" Passcard - btnHistory_Click", boolDebug, strDebugLocation)
            lblInfo.Text = ""
            ' Toggles the history grid. Each time it opens, it is reloaded for the current FID,
            ' which is passed in the filter position.
            If grdHistory.Visible Then
                grdHistory.Visible = False
            Else
                grdHistory.DataSource = bl.getSortableData(Session("CID"), "RFFile_History", String.Empty, SortDirection, 0, 0, FID.Text)
                grdHistory.DataBind()
                grdHistory.Visible = True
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

    Function GetDefaultDirectory() As String
        ' Reads RFServerFilePath from the first company row on every call. Save paths call it
        ' several times, and each call also calls selJALVIRIOCompany.
        GetDefaultDirectory = blC.nz(bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0)("RFServerFilePath").ToString, "")

    End Function

    Private Function IsPlainFileName(ByVal strName As String) As Boolean
        ' Rejects empty names, names that contain any character from Path.GetInvalidFileNameChars
        ' (which includes directory separators), and the names "." and "..". For example,
        ' "sub\a.rfp" is rejected while "a.rfp" passes.
        Return Not String.IsNullOrEmpty(strName) AndAlso strName.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso strName <> "." AndAlso strName <> ".."
    End Function
    Protected Sub ddlPageSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlPageSize.SelectedIndexChanged
        ' A new page size returns the grid to page 0, so the current page index cannot fall past
        ' the new page count.
        grdList.PageSize = ddlPageSize.SelectedValue
        getDataList(Session("SortExpression"), 0, FilterList.Text)
    End Sub
End Class
