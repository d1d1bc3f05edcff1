' Admin page that lists records from a business-layer query, filtered by the selections in two
' dropdowns, and switches between a list panel and a detail panel. Page_Load fills the dropdowns
' on the first request only. Search, sort, paging and page-size changes all go through
' getDataList, which rebinds the grid. The sort column is kept in Session("SortExpression") and
' the direction in ViewState through SortDirection. Every handler traps errors with
' ProcessUnhandledException, which fills errMsg, and the Finally block shows any non-empty message
' as a failed validator. No handler shows both panels at once.
Partial Public Class Admin_TemplateBuilder
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Rebinds from page 0 with the current sort and filters, then sets the confirmation text. If
    ''' getDataList throws, that line is skipped and the error goes to the validator instead.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            Dim BL As New BL.JALVIRIOConsoleBL
            getDataList(Session("SortExpression"), 0, ddlUser.SelectedValue, ddlPasscard.SelectedValue)
            lblInfo.Text = "Your data has been saved."
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            ' Finally runs after Catch, so a message written by ProcessUnhandledException is shown
            ' here. An empty errMsg means nothing failed.
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the list panel without querying again.
    ''' </summary>
    Protected Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            pnlList.Visible = True
            pnlDetail.Visible = False
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the detail panel for a new entry. UID and PID are prefilled from the current
    ''' dropdown selections, and the field name and value boxes are cleared.
    ''' </summary>
    Protected Sub btnNew_Click(sender As Object, e As System.EventArgs) Handles btnNew.Click
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            lblInfo.Text = ""
            pnlList.Visible = False
            pnlDetail.Visible = True
            Dim BL As New BL.JALVIRIOConsoleBL
            UID.Text = ddlUser.SelectedValue
            PID.Text = ddlPasscard.SelectedValue
            FieldName.Text = ""
            FieldValue.Text = ""
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles grdList.SelectedIndexChanged
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            lblInfo.Text = ""
            Dim row As GridViewRow = Me.grdList.SelectedRow
            pnlList.Visible = False
            pnlDetail.Visible = True
            Dim BL As New BL.JALVIRIOConsoleBL
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            lblInfo.Text = ""
            ' Passes e.NewPageIndex so the requery lands on the requested page. The sort column
            ' comes from Session, so sorting is kept across pages.
            Me.getDataList(Session("SortExpression"), e.NewPageIndex, ddlUser.SelectedValue, ddlPasscard.SelectedValue)
            grdList.PageIndex = e.NewPageIndex
            grdList.DataBind()
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub grdList_Sorting(sender As Object, e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles grdList.Sorting
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            ' The sort direction flips only when the same column is clicked again while ascending.
            ' For example, clicking "Name" gives ASC, clicking it again gives DESC, and a third
            ' click gives ASC. Clicking any other column starts at ASC. The comparison must run
            ' before Session is updated so that it sees the previous column.
            If CStr(Session("SortExpression")) = e.SortExpression AndAlso Me.SortDirection = "ASC" Then
                Me.SortDirection = "DESC"
            Else
                Me.SortDirection = "ASC"
            End If
            Session("SortExpression") = e.SortExpression
            ' Sorting always returns to page 0.
            getDataList(Session("SortExpression"), 0, ddlUser.SelectedValue, ddlPasscard.SelectedValue)
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnSearch_Click(sender As Object, e As System.EventArgs) Handles btnSearch.Click
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            lblInfo.Text = ""
            ' Clearing the sort column means the search query gets no sort column. The direction
            ' stays in ViewState.
            Session("SortExpression") = String.Empty
            getDataList(Session("SortExpression"), 0, ddlUser.SelectedValue, ddlPasscard.SelectedValue)
            pnlList.Visible = True
            pnlDetail.Visible = False
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hides both panels.
    ''' </summary>
    Protected Sub btnCancelSearch_Click(sender As Object, e As System.EventArgs) Handles btnCancelSearch.Click
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            lblInfo.Text = ""
            pnlList.Visible = False
            pnlDetail.Visible = False
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Common As BL.JALVIRIOCommon
        Dim errMsg As String = ""
        Common = New BL.JALVIRIOCommon()
        Try
            ' The dropdowns are loaded only on the first request. On postbacks they keep their
            ' items, so the user's selections survive.
            If Not IsPostBack Then
                Dim JALVIRIOConsoleBL As BL.JALVIRIOConsoleBL = New BL.JALVIRIOConsoleBL()
                JALVIRIOConsoleBL.loadChildObject(Session("CID"), ddlUser, "User_List", 0, "")
                JALVIRIOConsoleBL.loadChildObject(Session("CID"), ddlPasscard, "Passcard_List", 0, "")
            End If
        Catch ex As Exception
            Common.ProcessUnhandledException(ex, errMsg)
        Finally
            If errMsg <> "" Then
                valUser.ErrorMessage = errMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The parameters are untyped, so callers pass raw Session and SelectedValue objects. The
    ''' method always clears lblInfo and shows the list panel, so callers that set lblInfo must do
    ''' so after calling it, as btnSave_Click does.
    ''' </summary>
    Public Sub getDataList(ByVal SortExpression, ByVal PageIndex, ByVal UID, ByVal PID)
        lblInfo.Text = ""
        Dim BL As BL.JALVIRIOConsoleBL = New BL.JALVIRIOConsoleBL()
        grdList.DataSource = BL.getSortableData(Session("CID"), "TemplateBuilder", SortExpression, Me.SortDirection, UID, PID, "")
        ' PageIndex is set before DataBind so that the bind renders that page.
        grdList.PageIndex = PageIndex
        grdList.DataBind()
        pnlList.Visible = True
        pnlDetail.Visible = False
    End Sub

    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        ' Writes the page position into the first footer cell. For example, PageIndex 0 with
        ' PageCount 3 shows "Page: 1 of 3".
        If e.Row.RowType = DataControlRowType.Footer Then

            Dim footerCell As TableCell = e.Row.Cells(0)
            footerCell.Text = "Page: " + (grdList.PageIndex + 1).ToString() + _
                " of " + _
                grdList.PageCount.ToString()
        End If
    End Sub
    ''' <summary>
    ''' The direction lives in ViewState, so it is scoped to this page across postbacks, while the
    ''' sort column lives in Session.
    ''' </summary>
    Private Property SortDirection() As String
        Get
            ' Seeding an empty string keeps ToString from failing on Nothing. An empty value is
            ' not "ASC", so the first sort click yields ASC.
            If Me.ViewState("SortDirection") Is Nothing Then
                Me.ViewState("SortDirection") = String.Empty
            End If

            Return Me.ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            Me.ViewState("SortDirection") = value
        End Set
    End Property

    Protected Sub ddlPageSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlPageSize.SelectedIndexChanged
        ' The string SelectedValue is converted implicitly to the Integer PageSize. The list is
        ' then reloaded from page 0, because the old page index may not exist under the new size.
        grdList.PageSize = ddlPageSize.SelectedValue
        getDataList(Session("SortExpression"), 0, ddlUser.SelectedValue, ddlPasscard.SelectedValue)
    End Sub

End Class
