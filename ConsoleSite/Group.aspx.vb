' Lists a customer's groups in a sortable, pageable, filterable grid and opens one in a detail
' panel where its name, description and four paired "mine / not mine" list boxes (RF files, GS
' jobs, FC files, users) are edited. Grid selection, New, Restore and Recreate all go through
' LoadGroup, which fills the text fields and, through LoadLists, the eight list boxes, while the
' move buttons only shift items between boxes until SaveRecord sends everything to
' updJALVIRIOGroup. Deleting is a save with DeletedDate stamped. Session supplies CID, the console
' flags, SortExpression and GroupCount, and ViewState carries the list filter and sort direction
' across postbacks.
Imports AjaxControlToolkit
Imports BL

Partial Public Class Admin_Group
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState
    Dim blC As New JALVIRIOCommon()
    Dim bl As New JALVIRIOConsoleBL
    ''' <summary>
    ''' Collects error text from ProcessUnhandledException; handlers check it in their Finally
    ''' blocks and append any text to valUser's message, marking the page invalid. A new page
    ''' instance is built per request, so it starts empty on every postback.
    ''' </summary>
    Dim strErr As String = ""

    ''' <summary>
    ''' Each move handler shifts the selected items from one box of a pair to the other; nothing
    ''' reaches the database until Save.
    ''' </summary>
    Protected Sub btnFCFileMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFCFileMoveRight.Click
        bl.moveSelectedValues(lstNotMyFCFile, lstMyFCFile)
    End Sub

    Protected Sub btnFCFileMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFCFileMoveLeft.Click
        bl.moveSelectedValues(lstMyFCFile, lstNotMyFCFile)
    End Sub

    Protected Sub btnRFFileMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRFFileMoveRight.Click
        bl.moveSelectedValues(lstNotMyRFFile, lstMyRFFile)
    End Sub

    Protected Sub btnRFFileMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRFFileMoveLeft.Click
        bl.moveSelectedValues(lstMyRFFile, lstNotMyRFFile)
    End Sub

    Protected Sub btnGSJobMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGSJobMoveRight.Click
        bl.moveSelectedValues(lstNotMyGSJob, lstMyGSJob)
    End Sub

    Protected Sub btnGSJobMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGSJobMoveLeft.Click
        bl.moveSelectedValues(lstMyGSJob, lstNotMyGSJob)
    End Sub

    Protected Sub btnJALVIRIOUserMoveRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJALVIRIOUserMoveRight.Click
        bl.moveSelectedValues(lstNotMyJALVIRIOUser, lstMyJALVIRIOUser)
    End Sub

    Protected Sub btnJALVIRIOUserMoveLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJALVIRIOUserMoveLeft.Click
        bl.moveSelectedValues(lstMyJALVIRIOUser, lstNotMyJALVIRIOUser)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Tab visibility is reapplied on every request, postbacks included; CBool of a missing
            ' session entry gives False, so that tab is hidden.
            tabRFFiles.Visible = CBool(Session("RFConsole"))
            tabGSJobs.Visible = CBool(Session("GSConsole"))
            tabFileCollaboration.Visible = CBool(Session("FCConsole"))


            ' Only the first request clears the sort and binds page 0 with no filter; postbacks
            ' rely on the grid's own state and on the handlers below.
            If Not IsPostBack Then
                Session("SortExpression") = String.Empty
                getDataList(Session("SortExpression"), 0)
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' A soft delete: the whole record, including the current list selections, is saved with
        ' DeletedDate set to the current time, then the grid is rebound, which also hides the
        ' detail panel.
        DeletedDate.Text = Now()
        SaveRecord()
        getDataList(Session("SortExpression"), 0)
        lblInfo.Text = "Group '" & Server.HtmlEncode(GroupName.Text) & "' has been removed and archived."
    End Sub

    Protected Sub btnRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        pnlUndelete.Visible = False
        ' Loads the first group that findDupJALVIRIOGroup returns, with its stored lists and
        ' DeletedDate, then blanks DeletedDate so a later Save writes the group back as not
        ' deleted. Rows(0) needs at least one match, which btnSave found before it showed
        ' pnlUndelete.
        LoadFields(bl.findDupJALVIRIOGroup(CInt(GID.Text), CInt(Session("CID")), GroupName.Text).Tables(0).Rows(0).Item("GID"), CInt(Session("CID")), False)
        DeletedDate.Text = ""
    End Sub

    Protected Sub btnRecreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecreate.Click
        pnlUndelete.Visible = False
        ' Like Restore, but LoadGroup with boolRecreate keeps the found group's GID and texts
        ' while clearing DeletedDate and loading the lists for group 0, so the old memberships are
        ' not carried into the next save.
        LoadFields(bl.findDupJALVIRIOGroup(CInt(GID.Text), CInt(Session("CID")), GroupName.Text).Tables(0).Rows(0).Item("GID"), CInt(Session("CID")), True)
    End Sub

    Protected Sub btnDontGoToRecord_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDontGoToRecord.Click
        pnlUndelete.Visible = False
    End Sub


    Sub SaveRecord()
        ' GID.Text is 0 for a group started with New. Only the four "mine" boxes are passed; the
        ' "not mine" boxes are never saved.
        bl.updJALVIRIOGroup(CInt(Me.GID.Text), CInt(Session("CID")), Me.GroupName.Text, Me.Description.Text, Me.UID.Text, Me.DeletedDate.Text, bl.getSelectedValues(lstMyRFFile, True), bl.getSelectedValues(lstMyGSJob, True), bl.getSelectedValues(lstMyFCFile, True), bl.getSelectedValues(lstMyJALVIRIOUser, True))
    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Any matching row stops the save: the undelete panel is shown and Exit Try skips to
            ' Finally, so the user must choose Restore, Recreate or cancel before anything is
            ' written.
            If bl.findDupJALVIRIOGroup(CInt(Me.GID.Text), CInt(Session("CID")), Me.GroupName.Text).Tables(0).Rows.Count > 0 Then
                pnlUndelete.Visible = True
                Exit Try
            End If


            SaveRecord()
            getDataList(Session("SortExpression"), 0)
            lblInfo.Text = "Your data for group '" & Server.HtmlEncode(GroupName.Text) & "' has been saved."
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Returns to the list without rebinding it, so the grid shows whatever it held before
            ' the detail panel opened.
            EditPanel(False)
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            lblInfo.Text = ""
            EditPanel(True)

            ' Passing Nothing blanks every field, sets GID to 0 and hides Delete.
            LoadGroup(Nothing, False)
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This expects selJALVIRIOGroup to return at least one row, because Rows(0) throws on an empty
    ''' table.
    ''' </summary>
    Sub LoadFields(ByVal GroupID As Integer, ByVal CID As Integer, Optional ByVal boolRecreate As Boolean = False)
        lblInfo.Text = ""
        EditPanel(True)
        ' The integer GroupID and CID select the group; the empty third argument is passed
        ' unchanged to selJALVIRIOGroup.
        LoadGroup(bl.selJALVIRIOGroup(GroupID, CID, "").Tables(0).Rows(0), boolRecreate)
    End Sub

    ''' <summary>
    ''' Fills both boxes of every pair for one group; each call passes its own list key and an empty
    ''' filter. A call such as LoadLists(0) turns the integer into "0" for the parameter and back
    ''' with CInt.
    ''' </summary>
    Protected Sub LoadLists(ByVal GID As String)
        bl.loadChildObject(CInt(Session("CID")), lstNotMyRFFile, "Group_NotMyRFFile", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstMyRFFile, "Group_MyRFFile", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstNotMyGSJob, "Group_NotMyJob", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstMyGSJob, "Group_MyJob", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstNotMyFCFile, "Group_NotMyFCFile", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstMyFCFile, "Group_MyFCFile", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstNotMyJALVIRIOUser, "Group_NotMyJALVIRIOUser", CInt(GID), "")
        bl.loadChildObject(CInt(Session("CID")), lstMyJALVIRIOUser, "Group_MyJALVIRIOUser", CInt(GID), "")
    End Sub

    Private Sub LoadGroup(ByVal currGroup As DataRow, Optional ByVal boolRecreate As Boolean = False)
        ' Every load, new or existing, opens on the RF files tab even when that tab is hidden by
        ' the session flag.
        tabContainer.ActiveTab = tabRFFiles

        If currGroup Is Nothing Then
            Me.GID.Text = 0
            Me.GroupName.Text = ""
            Me.Description.Text = ""
            Me.UID.Text = ""
            DeletedDate.Text = ""
            LoadLists(0)
            btnDelete.Visible = False
        Else
            Me.GID.Text = currGroup.Item("GID").ToString
            Me.GroupName.Text = currGroup.Item("GroupName").ToString
            Me.Description.Text = currGroup.Item("Description").ToString
            Me.UID.Text = currGroup.Item("UID").ToString
            ' Recreate keeps the found GID and texts but resets the deletion mark, the lists and
            ' the Delete button as if the group were new.
            If boolRecreate Then
                DeletedDate.Text = ""
                LoadLists(0)
                btnDelete.Visible = False
            Else
                DeletedDate.Text = currGroup.Item("DeletedDate").ToString
                ' An existing group reloads its stored memberships, and Delete is offered only
                ' here.
                LoadLists(currGroup.Item("GID").ToString)
                btnDelete.Visible = True
            End If
        End If
    End Sub

    Private Sub EditPanel(ByVal viewable As Boolean)
        ' The list and detail panels are kept mutually exclusive: exactly one is visible after
        ' this call.
        pnlList.Visible = Not viewable

        pnlDetail.Visible = viewable
    End Sub

    Protected Sub btnFilterList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterList.Click
        Try
            ' An empty box does nothing, so the grid and the filter already stored in ViewState
            ' stay as they were.
            If FilterList.Text <> "" Then
                Session("SortExpression") = String.Empty
                ' The stored filter is reused by paging, sorting and page size changes, so the
                ' filtered view survives those postbacks.
                ViewState("ListFilter") = FilterList.Text
                getDataList(Session("SortExpression"), 0, FilterList.Text)
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnFilterFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterFile.Click
        Try
            Try
                ' Only the "not mine" box is reloaded, filtered by the typed text and built from
                ' the group's stored GID, so unsaved moves into the "mine" box are not reflected
                ' in it; the pair then goes through DeDupList. The inner Try catches the error,
                ' the outer Finally reports it.
                bl.loadChildObject(CInt(Session("CID")), lstNotMyRFFile, "Group_NotMyRFFile", CInt(GID.Text), FilterFile.Text)
                bl.DeDupList(lstNotMyRFFile, lstMyRFFile)
            Catch ex As Exception
                blC.ProcessUnhandledException(ex, strErr)
            End Try
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnFilterJob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterJob.Click
        Try
            Try
                ' Same pattern as the RF file filter, for the GS job pair.
                bl.loadChildObject(CInt(Session("CID")), lstNotMyGSJob, "Group_NotMyJob", CInt(GID.Text), FilterJob.Text)
                bl.DeDupList(lstNotMyGSJob, lstMyGSJob)
            Catch ex As Exception
                blC.ProcessUnhandledException(ex, strErr)
            End Try
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnFilterFCFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterFC.Click
        Try
            Try
                ' Same pattern as the RF file filter, for the FC file pair.
                bl.loadChildObject(CInt(Session("CID")), lstNotMyFCFile, "Group_NotMyFCFile", CInt(GID.Text), FilterFC.Text)
                bl.DeDupList(lstNotMyFCFile, lstMyFCFile)
            Catch ex As Exception
                blC.ProcessUnhandledException(ex, strErr)
            End Try
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnFilterUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterUser.Click
        Try
            Try
                ' Same pattern as the RF file filter, for the user pair.
                bl.loadChildObject(CInt(Session("CID")), lstNotMyJALVIRIOUser, "Group_NotMyJALVIRIOUser", CInt(GID.Text), FilterUser.Text)
                bl.DeDupList(lstNotMyJALVIRIOUser, lstMyJALVIRIOUser)
            Catch ex As Exception
                blC.ProcessUnhandledException(ex, strErr)
            End Try
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.SelectedIndexChanged

        Try
            ' The group id is read from the text of the second grid cell and converted to Integer,
            ' so this depends on that column's position and on it holding a plain number.
            LoadFields(grdList.SelectedRow.Cells(1).Text, CInt(Session("CID")), False)

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging
        Try
            lblInfo.Text = ""

            ' Paging keeps the current sort and the stored filter; getDataList assigns the new
            ' index before binding.
            getDataList(Session("SortExpression"), e.NewPageIndex, CStr(ViewState("ListFilter")))

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles grdList.Sorting
        Try
            ' Toggles only on a repeated click of the same column while ascending. Example: the
            ' first click on a column finds a different stored expression, so ASC; the second
            ' click on it gives DESC; a third gives ASC again; a click on another column always
            ' starts at ASC.
            If CStr(Session("SortExpression")) = e.SortExpression AndAlso Me.SortDirection = "ASC" Then
                Me.SortDirection = "DESC"
            Else
                Me.SortDirection = "ASC"
            End If
            ' Stored after the comparison above, which needs the previous value.
            Session("SortExpression") = e.SortExpression
            getDataList(Session("SortExpression"), 0, CStr(ViewState("ListFilter")))
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valUser.ErrorMessage = valUser.ErrorMessage & strErr
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Sub getDataList(ByVal SortExpression, ByVal PageIndex, Optional ByVal Filter = "")
        lblInfo.Text = ""
        ' The direction comes from ViewState and is empty until the first sort. The two zero
        ' arguments and the filter are passed through unchanged, and a null filter becomes an
        ' empty string through CStr.
        Me.grdList.DataSource = bl.getSortableData(CInt(Session("CID")), "Group", SortExpression, SortDirection, 0, 0, CStr(Filter))
        ' Set before DataBind so the requested page is the one rendered.
        Me.grdList.PageIndex = PageIndex
        Me.grdList.DataBind()
        ' Reads the count from Session; nothing on this page sets that value.
        Me.lblCount.Text = Session("GroupCount")

        ' Every caller ends on the list view, which is why Save and Delete return the user to the
        ' grid.
        Me.pnlList.Visible = True
        Me.pnlDetail.Visible = False
    End Sub

    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.Footer Then
            ' PageIndex is zero-based, so it is shown plus one; for example, index 2 of 5 pages
            ' renders "Page: 3 of 5".
            e.Row.Cells(0).Text = "Page: " & (grdList.PageIndex + 1).ToString + " of " & _
            grdList.PageCount.ToString
        End If
    End Sub

    Private Property SortDirection() As String
        Get
            ' Seeds an empty string so the getter never returns Nothing and the first comparison
            ' in grdList_Sorting yields ASC.
            If ViewState("SortDirection") Is Nothing Then
                ViewState("SortDirection") = String.Empty
            End If

            Return ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            ViewState("SortDirection") = value
        End Set
    End Property

    Protected Sub ddlPageSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlPageSize.SelectedIndexChanged
        ' The new size is applied before rebinding, and the grid goes back to page 0 with the
        ' current sort and stored filter.
        grdList.PageSize = CInt(ddlPageSize.SelectedValue)
        getDataList(Session("SortExpression"), 0, CStr(ViewState("ListFilter")))
    End Sub

End Class
