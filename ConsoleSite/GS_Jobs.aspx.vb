Imports System.Collections.Generic
Imports System.Data
Imports System.Web.UI.WebControls
Imports System.Web

Imports BL

Partial Class Admin_GSJob
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Dim blC As New BL.JALVIRIOCommon
    Dim bl As New BL.JALVIRIOConsoleBL
    Dim boolDebug As Boolean = System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1"
    Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation")
    Dim strErr As String = ""

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Session("FileParserLoggedIn") = "true"
        Try


            If Not IsPostBack Then

                'create session variables for sorting
                Session("SortExpression") = String.Empty

                'get data and put into BL
                getDataList(Session("SortExpression") , 0)

                'create tables for session variables for storing/ passing global job filter information
                Dim ExcludeTable As New DataTable
                ExcludeTable.Columns.Add(New DataColumn("Filter"))
                Session("ExcludeTable") = ExcludeTable

                Dim IncludeTable As New DataTable
                IncludeTable.Columns.Add(New DataColumn("Filter"))
                Session("IncludeTable") = IncludeTable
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
    ''' Builds the argument list for bl.updGSJob from the editor's dictionary plus four session
    ''' values: CurrentJID, CID, DeletedDate and CurrentJobFilter. The dictionary indexer throws
    ''' KeyNotFoundException if any key used below is absent. After the call it clears CurrentJID
    ''' and DeletedDate, so the same session values are not reused by a later save.
    ''' </summary>
    Public Sub SaveRecord(ByVal jobData As Dictionary(Of String, String))

        'get groups
        Dim strSelectedGroups As String = ""
        ' VB string comparison treats Nothing as equal to "", so a missing-but-Nothing value also
        ' leaves strSelectedGroups as "".
        If jobData("SelectedGroups") <> "" Then
            strSelectedGroups = jobData("SelectedGroups")
        End If

        'get description
        Dim strDescription As String = ""
        If jobData("Description") <> "" Then
            strDescription = jobData("Description")
        End If

        ' Only JTID "1" and "2" send the scheduling fields: NumRuns, FirstTime, Freq and NumRetry.
        ' Every other type sends zeros. For example, a template job from LoadJobTemplate has JTID
        ' 5, so it takes this branch with all four values 0. Integer.Parse throws on non-numeric
        ' text, and the calling handler's Catch handles it.
        If Not jobData("JTID").ToString = "1" And Not jobData("JTID").ToString = "2" Then
            'add/update data in BL
            bl.updGSJob(Session("CurrentJID"), Session("CID"), jobData("JobName"), strDescription, 0, 0, 0, Integer.Parse(jobData("JTID")), jobData("Command"), Session("DeletedDate"), 0, Session("CurrentJobFilter"), strSelectedGroups)
        Else
            ' FirstTime is converted through blC.saveTime together with the CID, and the result is
            ' passed on as a string.
            bl.updGSJob(Session("CurrentJID"), Session("CID"), jobData("JobName"), strDescription, jobData("NumRuns"), blC.saveTime(jobData("FirstTime"), Session("CID")).ToString, jobData("Freq"), Integer.Parse(jobData("JTID")), jobData("Command"), Session("DeletedDate"), jobData("NumRetry"), Session("CurrentJobFilter"), strSelectedGroups)
        End If

        ' Leaving these set would make the next save from a fresh editor reuse the old job id or
        ' deleted date.
        Session("CurrentJID") = Nothing
        Session("DeletedDate") = Nothing
    End Sub

    ''' <summary>
    ''' Validation order matters: the duplicate-name check runs first, then the empty-command check,
    ''' then the empty-name check. Each failure exits before SaveRecord. Only a clean pass saves,
    ''' rebinds the list and hides the editor.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click


        Try
            Dim dicGSJobItems As Dictionary(Of String, String)

            dicGSJobItems = builder1.saveJob

            ' SaveRecord clears CurrentJID, so after any save it is Nothing and becomes 0 here. 0
            ' tells findDupGSJob the record is new; a loaded job passes its own id.
            If Session("currentJID") Is Nothing Then Session("currentJID") = 0

            'if a record already exists with this name, do not save, display error
            If bl.findDupGSJob(Session("currentJID"), Session("CID"), dicGSJobItems("JobName")).Tables(0).Rows.Count > 0 Then
                ' The name is user input written into label text, so it is HTML-encoded. The
                ' undelete panel that appears offers btnRecreate, btnRestore and
                ' btnDontGoToRecord.
                lblDeleteJob.Text = "A record already exists with this Job Name (" & HttpUtility.HtmlEncode(dicGSJobItems("JobName")) & ")."
                pnlUndelete.Visible = True
                pnlGSCommand.Visible = False

                Exit Sub
            End If

            'ensure command was not blank
            If dicGSJobItems("Command") = "" Then
                ' The text is appended, so anything already on the label from an earlier postback
                ' stays ahead of it unless cleared first, as btnCaptureCommand_Click does.
                Me.lblCommandError.Text &= "You cannot have an empty command." & vbCrLf
                Exit Sub
            End If

            'validate job name was not blank
            If dicGSJobItems("JobName") = "" Then
                Me.lblCommandError.Text &= "Please enter a job name." & vbCrLf
                Exit Sub
            End If
            'save job
            SaveRecord(dicGSJobItems)

            'reload datalist for gridview
            getDataList(Session("SortExpression") , 0)

            'refresh so the data in the record box is loaded
            Me.lblInfo.Text = "Your data for Job '" & HttpUtility.HtmlEncode(dicGSJobItems("JobName")) & "' has been saved."

            pnlGSCommand.Visible = False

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
    ''' A CurrentJID of 0 marks the job about to be built as new. The new-job panel offers
    ''' btnGSCommand, the three template buttons and btnFileParser.
    ''' </summary>
    Protected Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try

            'reset displayed messages back to nothing
            lblInfo.Text = ""
            'reset current rec to nothing
            Session("CurrentJID") = 0

            pnlList.Visible = False
            pnlNewJob.Visible = True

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
    ''' The text of cell 1 of the selected grid row is the key passed to selGSJob. Rows.Item(0)
    ''' throws if no row comes back, and the Catch below handles that.
    ''' </summary>
    Protected Sub jobListSelected(sender As Object, e As EventArgs) Handles grdList.SelectedIndexChanged

        Try

            'reset textbox from last possible record  
            lblInfo.Text = ""
            'hide search box since a record was selected
            pnlList.Visible = False

            'get job selected
            Dim drJob As DataRow = bl.selGSJob(grdList.SelectedRow.Cells(1).Text, Session("CID"), "").Tables(0).Rows.Item(0)

            'get group associated with selected job
            Dim dsGroupsData = bl.getGroupsData(Session("CID"), drJob.Item("JID").ToString)
            'set session variables for recent selection
            Session("CurrentJID") = drJob.Item("JID")
            ' A DBNull DeletedDate converts to "" through ToString, so an active job stores ""
            ' here. SaveRecord later passes that value on unchanged.
            Session("DeletedDate") = drJob.Item("DeletedDate").ToString
            Session("CurrentJobFilter") = drJob.Item("Filter").ToString

            ' CurrentJID, DeletedDate and CurrentJobFilter must be set before the editor is shown,
            ' because btnSave_Click and btnDelete_Click rely on them through SaveRecord.
            builder1.loadJobFromJobList(drJob, dsGroupsData)

            pnlGSCommand.Visible = True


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
    ''' The current sort expression and the raw filter text are kept, so paging does not lose the
    ''' sort or the filter. Only the page index changes.
    ''' </summary>
    Protected Sub jobList_NextPage(sender As Object, e As GridViewPageEventArgs) Handles grdList.PageIndexChanging
        Try

            'reset textbox from last possible record  
            lblInfo.Text = ""
            getDataList(Session("SortExpression") , e.NewPageIndex, FilterList.Text)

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
    ''' Clicking the same column while it is ASC switches to DESC; any other case sets ASC. For
    ''' example: clicking Name gives ASC, clicking Name again gives DESC, a third click gives ASC,
    ''' and clicking another column gives ASC. The list always returns to page 0.
    ''' </summary>
    Protected Sub jobList_Sort(sender As Object, e As GridViewSortEventArgs) Handles grdList.Sorting
        Try

            If CStr(Session("SortExpression")) = e.SortExpression AndAlso Me.SortDirection = "ASC" Then
                Me.SortDirection = "DESC"
            Else
                Me.SortDirection = "ASC"
            End If
            Session("SortExpression") = e.SortExpression
            getDataList(Session("SortExpression") , 0, FilterList.Text)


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
    ''' Clearing SortExpression means the next header click always starts at ASC, because it cannot
    ''' match the empty expression. The filter text goes through blC.nz with "%" as the second
    ''' argument, whereas the paging, sort and page-size handlers pass FilterList.Text unchanged.
    ''' </summary>
    Protected Sub btnFilterList_Click(sender As Object, e As EventArgs) Handles btnFilterList.Click
        Try

            'clear current sort preferences

            Session("SortExpression") = String.Empty

            'get datalist and put into BL
            getDataList(Session("SortExpression") , 0, blC.nz(FilterList.Text, "%"))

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
    ''' Every list refresh on this page goes through here. The sort direction comes from ViewState
    ''' through the SortDirection property, while the sort expression is supplied by each caller
    ''' from Session. Filter defaults to "" when a caller omits it.
    ''' </summary>
    Sub getDataList(SortExpression As String, PageIndex As Integer, Optional ByVal Filter As String = "")


        lblInfo.Text = ""
        'get all records, providing sort data
        grdList.DataSource = bl.getSortableData(Session("CID"), "GSJob", SortExpression, SortDirection, 0, 0, Filter)

        ' The page index is set before DataBind so that the bind renders the requested page.
        grdList.PageIndex = PageIndex

        grdList.DataBind()
        ' This shows whatever Session("GSJobCount") holds after the data call; no code on this
        ' page assigns it.
        lblCount.Text = Session("GSJobCount")
        pnlList.Visible = True

    End Sub

    ''' <summary>
    ''' Writes a one-based page indicator into the first footer cell. PageIndex is zero-based, so
    ''' index 2 of 5 pages shows "Page: 3 of 5".
    ''' </summary>
    Protected Sub grdList_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.Footer Then
            Dim gvrPager As GridViewRow = e.Row
            gvrPager.Cells(0).Text = "Page: " & (grdList.PageIndex + 1).ToString & " of " & grdList.PageCount.ToString
        End If

    End Sub

    ''' <summary>
    ''' Gets or sets the sort direction.
    ''' </summary>
    ''' <value>The sort direction.</value>
    Private Property SortDirection() As String
        Get
            ' Initialised lazily so the first read returns "" instead of failing on
            ' Nothing.ToString. Because it lives in ViewState, the direction survives postbacks on
            ' this page, while SortExpression lives in Session.
            If (Me.ViewState("SortDirection") Is Nothing) Then
                Me.ViewState("SortDirection") = String.Empty
            End If
            Return Me.ViewState("SortDirection").ToString()
        End Get
        Set(ByVal value As String)
            Me.ViewState("SortDirection") = value
        End Set

    End Property

    ''' <summary>
    ''' Deleting is a save with DeletedDate set to the current time, so the job is archived through
    ''' updGSJob rather than removed. The duplicate-name and empty-field checks of btnSave_Click are
    ''' not run on this path.
    ''' </summary>
    Protected Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDeleteJob.Click

        Session("DeletedDate") = Now
        SaveRecord(builder1.saveJob)

        'reload datalist for gridview
        getDataList(Session("SortExpression") , 0)

        pnlGSCommand.Visible = False
        ' The job name is read back from builder1 after the save.
        Me.lblInfo.Text = "GS Job '" & HttpUtility.HtmlEncode(builder1.getJobName) & "' has been removed and archived."

    End Sub

    ''' <summary>
    ''' Clears earlier errors, then checks that builder1 returned a non-empty command before handing
    ''' control to btnSave_Click. btnSave_Click calls builder1.saveJob again and runs the full
    ''' validation.
    ''' </summary>
    Protected Sub btnCaptureCommand_Click(sender As Object, e As EventArgs)
        Dim dicGSJobItems As Dictionary(Of String, String)
        lblCommandError.Text = ""

        dicGSJobItems = builder1.saveJob
        'make sure command was sent back
        If dicGSJobItems("Command") = "" Then
            Me.lblCommandError.Text &= "Unfortunately, job command has not been generated." & vbCrLf
            Exit Sub
        End If

        btnSave_Click(sender, e)

        Exit Sub


    End Sub

    ''' <summary>
    ''' Passes the command from tix.getCommand into builder1.setCommandAndParse, then swaps the file
    ''' parser panel for the job editor panel.
    ''' </summary>
    Protected Sub btnParseComplete_Click(sender As Object, e As EventArgs) Handles btnParseComplete.Click

        pnlFileParser.Visible = False
        builder1.setCommandAndParse(tix.getCommand)
        pnlGSCommand.Visible = True

    End Sub

    ''' <summary>
    ''' Returns to the list without rebinding it.
    ''' </summary>
    Protected Sub btnCancelFP_Click(sender As Object, e As EventArgs) Handles btnCancelFileParser.Click

        Try

            'set visible onlist page

            pnlList.Visible = True
            pnlFileParser.Visible = False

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
    ''' Leaves the editor without saving. Session CurrentJID and DeletedDate keep whatever the last
    ''' selection set.
    ''' </summary>
    Protected Sub btnCancelCB_Click(sender As Object, e As EventArgs) Handles btnCancelCommand.Click

        Try

            'set visible onlist page

            pnlList.Visible = True
            pnlGSCommand.Visible = False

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
    ''' Reached from the undelete panel after btnSave_Click found a duplicate name. It repeats the
    ''' same findDupGSJob lookup, with currentJID still as btnSave_Click left it, and loads the
    ''' first matching row into the editor. Unlike btnRestore_Click, it leaves
    ''' Session("DeletedDate") unchanged.
    ''' </summary>
    Protected Sub btnRecreate_Click(sender As Object, e As EventArgs) Handles btnRecreate.Click

        Try

            'get dictionary of things on page
            Dim dicGSJobItems As Dictionary(Of String, String)
            Dim drTest As DataRow
            Dim dsGroupsData

            dicGSJobItems = builder1.saveJob

            'reload user datatable into values
            drTest = bl.findDupGSJob(Session("currentJID"), Session("CID"), dicGSJobItems("JobName")).Tables(0).Rows.Item(0)
            dsGroupsData = bl.getGroupsData(Session("CID"), drTest.Item("JID").ToString)

            ' The editor now edits the existing record, so the next save updates that JID instead
            ' of creating a new one.
            Session("CurrentJID") = drTest.Item("JID")
            builder1.loadJobFromJobList(drTest, dsGroupsData)

            'hide undelete option
            pnlUndelete.Visible = False
            pnlGSCommand.Visible = True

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
    ''' Loads the same duplicate row as btnRecreate_Click, but sets DeletedDate to "", so the next
    ''' SaveRecord for this JID sends an empty deleted date.
    ''' </summary>
    Protected Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        Try

            'get dictionary of things on page
            Dim dicGSJobItems As Dictionary(Of String, String)
            Dim drTest As DataRow
            Dim dsGroupsData

            dicGSJobItems = builder1.saveJob

            'reload user datatable into values
            drTest = bl.findDupGSJob(Session("currentJID"), Session("CID"), dicGSJobItems("JobName")).Tables(0).Rows.Item(0)
            dsGroupsData = bl.getGroupsData(Session("CID"), drTest.Item("JID").ToString)

            'reset deleted date to nothing; the next save brings the archived job back
            Session("DeletedDate") = ""
            Session("CurrentJID") = drTest.Item("JID")

            builder1.loadJobFromJobList(drTest, dsGroupsData)

            pnlGSCommand.Visible = True

            'hide undelete option
            pnlUndelete.Visible = False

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
    ''' Dismisses the duplicate-name prompt and shows the list. The unsaved editor content is not
    ''' reloaded.
    ''' </summary>
    Protected Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnDontGoToRecord.Click
        Try

            'hide undelete option

            pnlList.Visible = True
            pnlUndelete.Visible = False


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
    ''' Returns to page 0 because the old page index may not exist at the new size. For example, 45
    ''' rows at 10 per page viewed on index 4 become a single page at 50 per page. CInt throws on
    ''' non-numeric values, and there is no Try in this handler.
    ''' </summary>
    Protected Sub ddlPageSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlPageSize.SelectedIndexChanged
        grdList.PageSize = CInt(ddlPageSize.SelectedValue)
        getDataList(Session("SortExpression") , 0, FilterList.Text)
    End Sub

    ''' <summary>
    ''' Starts a job with the name "New Job" and an empty command; the template buttons below differ
    ''' only in the preset command.
    ''' </summary>
    Protected Sub btnGSCommand_Click(sender As Object, e As EventArgs) Handles btnGSCommand.Click
        'generate new job and load
        LoadJobTemplate("New Job", "")

        pnlGSCommand.Visible = True

        pnlNewJob.Visible = False
    End Sub

    Protected Sub btnTemplateLocal_Click(sender As Object, e As EventArgs) Handles btnTemplateLocal.Click
        ' The command text is passed to the editor exactly as written, leading space and
        ' %USERPROFILE% placeholders included.
        Dim strCommand As String = " job ""Template Local"" /sync /f1=""file:///%USERPROFILE%/Desktop/testfolder1/"" /f2=""file:///%USERPROFILE%/Desktop/testfolder2/"" /exclude=""name *.pst|name *.ost"" /exclude-empty=no /exclude-hidden=yes /exclude-system=yes /limit-changes=100 /links=copy-asis /on-file-change=sync"
        LoadJobTemplate("Template Local", strCommand)

        pnlGSCommand.Visible = True

        pnlNewJob.Visible = False
    End Sub

    Protected Sub btnTemplateSMB_Click(sender As Object, e As EventArgs) Handles btnTemplateSMB.Click
        Dim strCommand As String = " job ""Template Network Share"" /sync /f1=""file:///%USERPROFILE%/Desktop/testfolder1/"" /f2=""smb://MyServer/MyShare/%USERNAME%/Desktop/testfolder1/"" /exclude=""name *.pst|name *.ost"" /exclude-empty=no /exclude-hidden=yes /exclude-system=yes /limit-changes=100 /links=copy-asis /on-file-change=sync"
        LoadJobTemplate("Template Network Share", strCommand)

        pnlGSCommand.Visible = True

        pnlNewJob.Visible = False
    End Sub

    Protected Sub btnTemplateWebDAV_Click(sender As Object, e As EventArgs) Handles btnTemplateWebDAV.Click
        Dim strCommand As String = " job ""Template WebDAV"" /sync /f1=""file:///%USERPROFILE%/Desktop/testfolder1/"" /f2=""http://www.myserver.com/SubFolder/%USERNAME%/Desktop/testfolder1/"" /exclude=""name *.pst|name *.ost"" /exclude-empty=no /exclude-hidden=yes /exclude-system=yes /limit-changes=100 /links=copy-asis /on-file-change=sync"
        LoadJobTemplate("Template WebDAV", strCommand)

        pnlGSCommand.Visible = True

        pnlNewJob.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a one-row DataTable whose column names match those read from job rows elsewhere on
    ''' this page (JID, DeletedDate, Filter), so builder1.loadJobFromJobList can take it like a row
    ''' from the job list. The row is created with NewRow and never added to the table.
    ''' </summary>
    Private Sub LoadJobTemplate(strJobName As String, strCommand As String)

        Dim newJobTable As New DataTable
        Dim JobColumn As DataColumn
        Dim newRow As DataRow

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "JID"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "CID"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.String")
        JobColumn.ColumnName = "JobName"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.String")
        JobColumn.ColumnName = "Description"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "NumRuns"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.DateTime")
        JobColumn.ColumnName = "FirstTime"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "Freq"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.String")
        JobColumn.ColumnName = "Command"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.DateTime")
        JobColumn.ColumnName = "DeletedDate"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "JTID"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.Int32")
        JobColumn.ColumnName = "NumRetry"
        newJobTable.Columns.Add(JobColumn)

        JobColumn = New DataColumn
        JobColumn.DataType = System.Type.GetType("System.String")
        JobColumn.ColumnName = "Filter"
        newJobTable.Columns.Add(JobColumn)

        'add row with new group data
        newRow = newJobTable.NewRow
        ' JID 0 marks the job as new. JTID 5 makes SaveRecord send zeros for the scheduling
        ' fields. FirstTime and DeletedDate are left unset and stay DBNull.
        newRow.Item("JID") = 0
        newRow.Item("CID") = Session("CID")
        newRow.Item("JobName") = strJobName
        newRow.Item("Description") = ""
        newRow.Item("NumRuns") = 0
        newRow.Item("Freq") = 0
        newRow.Item("Command") = strCommand
        newRow.Item("JTID") = 5
        newRow.Item("NumRetry") = 0
        newRow.Item("Filter") = ""

        'get group associated with selected job
        Dim dsGroupsData = bl.getGroupsData(Session("CID"), 0)
        'set session variables for recent selection
        Session("CurrentJID") = newRow.Item("JID")
        ' DeletedDate is DBNull, so this stores "", the same value an active job from the list
        ' produces.
        Session("DeletedDate") = newRow.Item("DeletedDate").ToString
        Session("CurrentJobFilter") = newRow.Item("Filter").ToString

        builder1.loadJobFromJobList(newRow, dsGroupsData)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the file parser panel. btnParseComplete_Click later moves its command into the editor,
    ''' and btnCancelFP_Click returns to the list.
    ''' </summary>
    Protected Sub btnFileParser_Click(sender As Object, e As EventArgs) Handles btnFileParser.Click
        pnlFileParser.Visible = True
        pnlNewJob.Visible = False
    End Sub
End Class
