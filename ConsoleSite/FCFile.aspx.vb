' Runs a page that lists the file records for the company in Session("CID"), opens one for
' editing, and saves, revokes or restores it. Handlers switch between pnlList and pnlDetail and
' raise pnlDelete or pnlUndelete for confirmations. The grid is filled through getDataList and the
' form through LoadFields and LoadFCFile. Saving runs btnSave_Click then SaveRecord, and revoking
' stamps DeletedDate in DeleteRecord, then calls SaveRecord(False). The sort column lives in
' Session("SortExpression") and the direction in view state. Errors collect in strErr and are
' shown through valUser in the Finally block of handlers that have one.
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Configuration
Imports System.Web.UI

Partial Public Class Admin_FCFile
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Dim blC As New BL.JALVIRIOCommon
    Dim bl As New BL.JALVIRIOConsoleBL

    ''' <summary>
    ''' True only when the DebugMode setting is exactly "1"; a missing or different value turns
    ''' every blC.trace call here off.
    ''' </summary>
    Dim boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' Filled by SaveRecord or by blC.ProcessUnhandledException and read in each handler's Finally
    ''' block, so a method can set it and return early and the message still reaches valUser in the
    ''' same request.
    ''' </summary>
    Dim strErr As String = ""

    ''' <summary>
    ''' Kept in view state, so it survives postbacks of this page view only. The getter seeds an
    ''' empty string so ToString never runs on Nothing; it stays empty until the first sort.
    ''' </summary>
    Private Property SortDirection() As String
        Get
            If Me.ViewState("SortDirection") Is Nothing Then
                Me.ViewState("SortDirection") = String.Empty
            End If
            Return Me.ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            Me.ViewState("SortDirection") = value
        End Set
    End Property

    ''' <summary>
    ''' Reads RFServerFilePath from the first row returned for the session's company; if no row
    ''' comes back, Rows(0) throws, and callers with a Try pass that to strErr.
    ''' </summary>
    Public Function GetDefaultDirectory() As String
        Dim UploadDirectory As String = blC.nz(bl.selJALVIRIOCompany(CInt(Session("CID"))).Tables(0).Rows(0)("RFServerFilePath").ToString(), "")
        Return UploadDirectory
    End Function

    ''' <summary>
    ''' Resolves the folder and the folder-plus-name to absolute paths and accepts the name only if
    ''' the result still lies under the folder. For example, folder "D:\Files\" with "..\x.txt"
    ''' resolves to "D:\x.txt", which does not start with "D:\Files\", so the result is False.
    ''' </summary>
    Private Function IsPathInFolder(ByVal folder As String, ByVal name As String) As Boolean
        Try
            ' An empty or null folder is resolved against "." (the process's current directory),
            ' so GetFullPath never receives an empty string.
            Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
            ' The trailing separator stops a sibling such as "D:\FilesOld\a.txt" from passing as
            ' inside "D:\Files".
            If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                baseFull &= Path.DirectorySeparatorChar
            End If
            Dim targetFull As String = Path.GetFullPath(folder & name)
            Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Any resolution error, such as invalid path characters, is treated as outside the
            ' folder.
            Return False
        End Try
    End Function

    Protected Sub btnHistory_Click(sender As Object, e As System.EventArgs) Handles btnHistory.Click
        Try

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace(" FCFile - btnHistory_Click", boolDebug, strDebugLocation)

            lblInfo.Text = ""

            ' The button toggles the grid. Hiding it does no query, and showing it re-queries the
            ' history for the current FCID with no sort column.
            If grdHistory.Visible = True Then
                grdHistory.Visible = False
            Else

                grdHistory.DataSource = bl.getSortableData(CInt(Session("CID")), "FCFile_History", String.Empty, SortDirection, 0, 0, FCID.Text)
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

    Protected Sub ddlDataType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlDataType.SelectedIndexChanged
        ConfigUpload()
    End Sub

    Private Sub ConfigUpload()
        ' SelectedValue is a string compared with Integer cases. Value 1 enables the upload
        ' control and locks FileName, value 2 does the reverse, and any other value leaves both
        ' controls as they were.
        Select Case ddlDataType.SelectedValue
            Case 1
                UploadFile.Enabled = True
                FileName.Enabled = False
                FileName.BackColor = System.Drawing.Color.DarkGray
            Case 2
                UploadFile.Enabled = False
                FileName.Enabled = True
                FileName.BackColor = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only after the form has been passed to bl.updFCFile. With boolValFile True, the
    ''' name must resolve inside the company folder, any posted file is written there, and the file
    ''' must then exist on disk. With False, as used for revoking and for a data type other than 1,
    ''' all file checks are skipped.
    ''' </summary>
    Function SaveRecord(Optional boolValFile As Boolean = True) As Boolean

        Dim boolProcessFile As Boolean = False

        Dim oDS As New DataSet

        If boolValFile Then
            ' Checked before the upload, so a name that resolves outside the folder is never
            ' written to disk.
            If Not IsPathInFolder(blC.updateFolderName(GetDefaultDirectory()), FileName.Text) Then
                strErr = "Invalid file name."
                Return False
            End If
            ' A zero-length stream means nothing was posted, so the file already on the server
            ' under FileName is used.
            If UploadFile.PostedFile.InputStream.Length > 0 Then
                blC.trace(" UploadFile", boolDebug, strDebugLocation)
                blC.UploadFile(UploadFile, blC.updateFolderName(GetDefaultDirectory()) & FileName.Text)
            End If
        End If

        If strErr = "" Then
            If boolValFile Then
                If System.IO.File.Exists(blC.updateFolderName(GetDefaultDirectory()) & FileName.Text) Then
                    ' When the validator already holds this exact open-file message, it is cleared
                    ' and the save stops with False and no strErr, so nothing is shown.
                    If valUser.ErrorMessage = "Can not open file '" & GetDefaultDirectory() & FileName.Text & "' Reason: The system cannot find the file specified or invalid Server Master Password." Then
                        valUser.ErrorMessage = ""
                        valUser.IsValid = True
                        Return False
                    End If
                Else
                    ' Shows the delete panel with btnKeepFile hidden, so the user can only revoke
                    ' the record through btnRemoveFile (the file is absent, so nothing is deleted)
                    ' or cancel.
                    strErr = "File does not exist on Server."
                    pnlDelete.Visible = True
                    lblDelete.Text = "File will be removed from list"
                    btnKeepFile.Visible = False
                    Return False
                End If
            End If

            ' A file type of 0 means none was picked, so one is inferred from the extension.
            ' "Report.PDF" gives ".pdf" and the pattern "%.pdf%", and the FTID of the first
            ' matching row is selected. With no match, the value stays 0.
            If ddlFTID.SelectedValue = 0 Then

                oDS = bl.selFCFileType(0, 0, "", "%" & LCase(Path.GetExtension(blC.updateFolderName(GetDefaultDirectory()) & FileName.Text)) & "%", 0)

                If oDS.Tables(0).Rows.Count > 0 Then
                    ddlFTID.SelectedValue = oDS.Tables(0).Rows(0)("FTID")
                End If

            End If

            ' Every field is read from the form controls, so callers such as DeleteRecord set
            ' DeletedDate.Text before calling. The groups come from the ticked items of chkGroup.
            bl.updFCFile(CInt(FCID.Text), CInt(Session("CID")), blC.updateFolderName(FilePath.Text), FileName.Text, Description.Text, LatestFileDate.Text, ddlFTID.SelectedValue, DefaultFile.Text, ddlDataType.SelectedValue, blC.saveTime(DeletedDate.Text, CInt(Session("CID"))), bl.getSelectedValues(chkGroup, False))

            boolProcessFile = True

        End If

        Return boolProcessFile

    End Function

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace("Passcard - btnSave_Click", boolDebug, strDebugLocation)

        Try

            blC.trace(" findDupFCFile", boolDebug, strDebugLocation)

            ' Here the data type is compared as the string "1", unlike the Integer cases in
            ' ConfigUpload.
            If ddlDataType.SelectedValue = "1" Then

                ' Only the file part of the client's name is kept, so "C:\Users\me\a.txt" becomes
                ' "a.txt". A name the user typed takes precedence.
                If FileName.Text = "" And UploadFile.PostedFile.FileName <> "" Then
                    FileName.Text = System.IO.Path.GetFileName(UploadFile.PostedFile.FileName)
                End If

            End If

            'If file is deleted, the user has the option to either recreate the file or reate a different one
            If bl.findDupFCFile(CInt(FCID.Text), CInt(Session("CID")), FileName.Text).Tables(0).Rows.Count > 0 Then
                ' Stops before SaveRecord. The undelete panel's buttons (restore, recreate or
                ' cancel) continue from this state.
                pnlUndelete.Visible = True
                Exit Sub
            End If

            blC.trace(" SaveRecord", boolDebug, strDebugLocation)
            'save record if file name is not already available or record is not deleted, or user leaves file
            If SaveRecord(If(ddlDataType.SelectedValue = "1", True, False)) Then

                ' getDataList clears lblInfo and returns to the list panel, so the success message
                ' must be set after it.
                getDataList(Session("SortExpression"), 0)
                lblInfo.Text = "Your data for File '" & FileName.Text & "' has been saved."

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


    Public Sub DeleteRecord()

        ' DeletedDate must be filled before SaveRecord because SaveRecord reads it from the text
        ' box and passes it through blC.saveTime.
        DeletedDate.Text = blC.displayUserTimeZone(Now(), CInt(Session("CID")))

        If SaveRecord(False) Then
            getDataList(Session("SortExpression"), 0)
        End If

        ' The panel is hidden whether or not the save succeeded.
        pnlDelete.Visible = False

    End Sub


    Protected Sub btnRemoveFile_Click(sender As Object, e As System.EventArgs) Handles btnRemoveFile.Click

        ' The disk file is deleted only when the name resolves inside the company folder and
        ' exists. In every case, the record is still revoked through DeleteRecord, and the message
        ' below is shown either way.
        If IsPathInFolder(blC.updateFolderName(GetDefaultDirectory()), FileName.Text) AndAlso System.IO.File.Exists(blC.updateFolderName(GetDefaultDirectory()) & FileName.Text) Then
            System.IO.File.Delete(blC.updateFolderName(GetDefaultDirectory()) & FileName.Text)
        End If

        DeleteRecord()

        lblInfo.Text = "File '" & FileName.Text & "' has been removed from the Server and Revoked."

    End Sub

    Protected Sub btnKeepFile_Click(sender As Object, e As System.EventArgs) Handles btnKeepFile.Click

        DeleteRecord()

        lblInfo.Text = "File '" & FileName.Text & "' has been Revoked."

    End Sub

    Protected Sub btnCancelDelete_Click(sender As Object, e As System.EventArgs) Handles btnCancelDelete.Click
        pnlDelete.Visible = False
    End Sub

    Protected Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        pnlDelete.Visible = True
        lblDelete.Text = "Would you like to remove this File from the Server?"
    End Sub

    Protected Sub btnRestore_Click(sender As Object, e As System.EventArgs) Handles btnRestore.Click
        pnlUndelete.Visible = False

        ' Re-queries the duplicate and opens its first row; if the row is gone by now, Rows(0)
        ' throws, because this handler has no Try. DeletedDate is cleared afterwards, so the next
        ' Save writes the record as not deleted.
        LoadFields(CInt(bl.findDupFCFile(CInt(FCID.Text), CInt(Session("CID")), FileName.Text).Tables(0).Rows(0)("FCID")), CInt(Session("CID")))
        DeletedDate.Text = ""
    End Sub

    Protected Sub btnRecreate_Click(sender As Object, e As System.EventArgs) Handles btnRecreate.Click
        pnlUndelete.Visible = False

        ' In recreate mode, LoadFCFile keeps the duplicate's ID, name, path, description and data
        ' type but blanks the dates, file type and groups.
        LoadFields(CInt(bl.findDupFCFile(CInt(FCID.Text), CInt(Session("CID")), FileName.Text).Tables(0).Rows(0)("FCID")), CInt(Session("CID")), True)

    End Sub

    Protected Sub btnDontGoToRecord_Click(sender As Object, e As System.EventArgs) Handles btnDontGoToRecord.Click
        pnlUndelete.Visible = False
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace(" File Collaboration - Page_Load", boolDebug, strDebugLocation)

            ' Only on first load is the sort reset and page 0 shown unfiltered. On postbacks, the
            ' grid keeps its view state until a handler rebinds it.
            If Not (IsPostBack) Then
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

    Protected Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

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



    Protected Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click

        Try
            lblInfo.Text = ""
            EditPanel(True)
            ' Passing Nothing sets FCID to 0 and blanks the form.
            LoadFCFile(Nothing)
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
    ''' Fills the form in one of three modes. A null row gives a new record with FCID 0 and lists
    ''' loaded for 0. A row with boolRecreate keeps the identity fields, resets the rest and hides
    ''' Delete. A plain row loads every field and shows Delete.
    ''' </summary>
    Private Sub LoadFCFile(ByVal currFile As DataRow, Optional boolRecreate As Boolean = False)

        ' FilePath is hidden in every mode, but its text is still sent to bl.updFCFile by
        ' SaveRecord.
        FilePath.Visible = False


        If currFile Is Nothing Then
            FCID.Text = 0
            FilePath.Text = ""
            FileName.Text = ""
            Description.Text = ""
            LatestFileDate.Text = ""
            bl.loadChildObject(CInt(Session("CID")), ddlFTID, "FCFile_FileType", 0, "")
            DefaultFile.Text = ""
            bl.loadChildObject(CInt(Session("CID")), ddlDataType, "FCFile_DataType", 0, "")
            DeletedDate.Text = ""
            bl.loadChildObject(CInt(Session("CID")), chkGroup, "FCFile_Group", 0, "")
            btnDelete.Visible = False

        Else

            FCID.Text = currFile("FCID").ToString()
            FileName.Text = currFile("FileName").ToString()
            FilePath.Text = currFile("FilePath").ToString()
            Description.Text = currFile("Description").ToString()
            DefaultFile.Text = currFile("DefaultFile").ToString()
            bl.loadChildObject(CInt(Session("CID")), ddlDataType, "FCFile_DataType", CInt(currFile("DataType").ToString()), "")

            If boolRecreate Then
                LatestFileDate.Text = ""
                bl.loadChildObject(CInt(Session("CID")), ddlFTID, "FCFile_FileType", 0, "")
                DeletedDate.Text = ""
                bl.loadChildObject(CInt(Session("CID")), chkGroup, "FCFile_Group", 0, "")
                btnDelete.Visible = False
            Else
                FilePath.Text = currFile("FilePath").ToString()
                bl.loadChildObject(CInt(Session("CID")), ddlFTID, "FCFile_FileType", CInt(currFile("FCID").ToString()), "")
                LatestFileDate.Text = currFile("LatestFileDate").ToString()
                DeletedDate.Text = blC.displayUserTimeZone(currFile("DeletedDate").ToString(), CInt(Session("CID")))
                bl.loadChildObject(CInt(Session("CID")), chkGroup, "FCFile_Group", CInt(currFile("FCID").ToString()), "")
                btnDelete.Visible = True
            End If

        End If
        ' Runs after ddlDataType is reloaded, so the upload and file-name controls match the
        ' loaded data type.
        ConfigUpload()

    End Sub

    ''' <summary>
    ''' Switches to the detail panel first, then loads the first row returned for FileID. A missing
    ''' row makes Rows(0) throw to the caller.
    ''' </summary>
    Public Sub LoadFields(ByVal FileID As Integer, ByVal CID As Integer, Optional boolRecreate As Boolean = False)
        lblInfo.Text = ""
        EditPanel(True)
        LoadFCFile(bl.selFCFile(FileID, CID, "").Tables(0).Rows(0), boolRecreate)
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the list and detail panels visible.
    ''' </summary>
    Private Sub EditPanel(ByVal viewable As Boolean)
        pnlList.Visible = Not viewable
        pnlDetail.Visible = viewable
    End Sub

    Protected Sub btnFilterList_Click(sender As Object, e As System.EventArgs) Handles btnFilterList.Click

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - btnFilterList_Click", boolDebug, strDebugLocation)
        Try
            Session("SortExpression") = String.Empty
            ' A new filter resets the sort and goes to page 0. Paging, sorting and page-size
            ' changes pass FilterList.Text unwrapped.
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

    Protected Sub btnFilterGroup_Click(sender As Object, e As System.EventArgs) Handles btnFilterGroup.Click

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - btnFilterGroup_Click", boolDebug, strDebugLocation)

        Try
            ' Reloads the group checkboxes for the record being edited with the group filter, and
            ' does not touch the rest of the form.
            bl.loadChildObject(CInt(Session("CID")), chkGroup, "FCFile_Group", FCID.Text.ToString(), blC.nz(FilterGroup.Text, "%"))
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub


    Protected Sub grdList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.SelectedIndexChanged

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - grdList_SelectedIndexChanged", boolDebug, strDebugLocation)

        Try
            ' Column 1 of the selected row holds the record ID as text, converted implicitly.
            ' Non-numeric text throws, and the exception goes to strErr.
            LoadFields(grdList.SelectedRow.Cells(1).Text, CInt(Session("CID")))
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = strErr
                valUser.IsValid = False
            End If
        End Try

    End Sub

    Protected Sub grdList_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging

        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - grdList_PageIndexChanging", boolDebug, strDebugLocation)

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

    Protected Sub grdList_Sorting(sender As Object, e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles grdList.Sorting
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - grdList_Sorting", boolDebug, strDebugLocation)

        Try
            ' Clicking the current column while it is ascending switches to DESC; anything else
            ' gives ASC. For example, Name then Name then Name gives ASC, DESC, ASC, while
            ' switching to Date starts at ASC. A new sort always returns to page 0.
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
    ''' Rebinds the grid from scratch on every call with the view-state SortDirection. It always
    ''' clears lblInfo and shows the list panel, so callers set messages afterwards.
    ''' </summary>
    Sub getDataList(ByVal SortExpression As Object, ByVal PageIndex As Object, Optional ByVal Filter As Object = "")
        blC.trace(" ", boolDebug, strDebugLocation)
        blC.trace(" File Collaboration - getDataList", boolDebug, strDebugLocation)
        lblInfo.Text = ""
        grdList.DataSource = bl.getSortableData(CInt(Session("CID")), "FCFile", CStr(SortExpression), SortDirection, 0, 0, CStr(Filter))
        ' The page index is set before DataBind so the bind renders that page.
        grdList.PageIndex = CInt(PageIndex)
        grdList.DataBind()

        pnlList.Visible = True
        pnlDetail.Visible = False
    End Sub

    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)

        If e.Row.RowType = DataControlRowType.Footer Then
            ' The index is zero-based, so page index 0 of 3 pages shows "Page: 1 of 3".
            e.Row.Cells(0).Text = "Page: " + (grdList.PageIndex + 1).ToString() + " of " _
                  + grdList.PageCount.ToString()
        End If

    End Sub

    Protected Sub ddlPageSize_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ddlPageSize.SelectedIndexChanged

        ' After a page-size change, the grid rebinds from page 0 so the index cannot point past
        ' the new last page.
        grdList.PageSize = CInt(ddlPageSize.SelectedValue)
        getDataList(Session("SortExpression"), 0, FilterList.Text)

    End Sub
End Class
