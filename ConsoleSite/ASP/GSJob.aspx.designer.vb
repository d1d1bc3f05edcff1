Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class admin_gsjob_aspx
        Inherits Global.Admin_GSJob

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/GSJob.aspx"
            If Not initialized Then
                Dim dependencies As String() = New String() {
                    "~/Admin/GSJob.aspx",
                    "~/JALVIRIOConsole.master",
                    "~/JALVIRIOConsole.master.vb",
                    "~/Admin/GSJob.aspx.vb",
                    "~/UserControls/command-line-builder.ascx",
                    "~/UserControls/folder-builder.ascx",
                    "~/UserControls/folder-options.ascx",
                    "~/UserControls/tix-parser.ascx"
                }
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree()
            AddWrappedFileDependencies(fileDependencies)
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1836816064
        End Function

        Private Sub BuildControlTree()
            Me.Title = ""
            Me.MasterPageFile = "~/JALVIRIOConsole.master"
            InitializeCulture()
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(AddressOf BuildHeadContent))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(AddressOf BuildMainContent))
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Shared Function JoinLines(ParamArray parts As String()) As String
            Return String.Join(vbCrLf, parts)
        End Function

        Private Function PageLiteral(text As String) As LiteralControl
            Dim literal As New LiteralControl(text)
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function NewLabel(id As String, text As String) As Label
            Dim lbl As New Label()
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = id
            lbl.Text = text
            Return lbl
        End Function

        Private Function NewButton(id As String, cssClass As String, text As String) As Button
            Dim btn As New Button()
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = id
            btn.CssClass = cssClass
            btn.Text = text
            Return btn
        End Function

        Private Function NewCommandButton(id As String, text As String, width As Integer) As Button
            Dim btn As New Button()
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = id
            btn.Text = text
            btn.Width = New Unit(width, UnitType.Pixel)
            btn.Height = New Unit(40, UnitType.Pixel)
            btn.BorderStyle = BorderStyle.Groove
            btn.BackColor = Color.LightGray
            Return btn
        End Function

        Private Function NewLinkButton(id As String, text As String) As LinkButton
            Dim link As New LinkButton()
            link.ApplyStyleSheetSkin(Me)
            link.ID = id
            DirectCast(link, IParserAccessor).AddParsedSubObject(New LiteralControl(text))
            Return link
        End Function

        Private Function NewPanel(id As String, visible As Boolean) As Panel
            Dim pnl As New Panel()
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = id
            pnl.Visible = visible
            Return pnl
        End Function

        Private Sub BuildHeadContent(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(PageLiteral(JoinLines(
                "",
                "    <style type=""text/css"">",
                "        .style1",
                "        {",
                "            width: 932px;",
                "        }",
                "        .style2",
                "        {",
                "            width: 578px;",
                "        }",
                "        .gridview-header {",
                "            font-weight: bold;",
                "            font-size: 15px;",
                "            padding-bottom: 3px;",
                "            color:  #666666;",
                "            padding-left: 0px;",
                "            text-align: left;",
                "        }",
                "        .page_header {",
                "            width: 100%;",
                "            height: 30px;",
                "            padding-top: 0px;",
                "            padding-bottom: 5px; ",
                "        }",
                "        .page_h {",
                "            color: #4D8C0A;",
                "            font-family: Arial,Verdana,sans,""sans serif"";",
                "            font-size: 20px;",
                "            font-weight: bold;",
                "            margin-bottom: 10px;",
                "        }",
                "        .filter {",
                "            font-size:14px;",
                "            margin-left: auto;",
                "            margin-right: auto;",
                "        }",
                "        .filter_button {",
                "            display: inline-block;",
                "            margin: 10px 0px 0px 10px;",
                "            border: 1px solid #AAA;",
                "            background: none repeat scroll 0% 0% #EDEDED;",
                "            color: #4D8C0A;",
                "            font-weight: bold;",
                "            padding: 3px;",
                "        }",
                "        .jobDelete_Title {",
                "            color: blue;",
                "        }",
                "        .duplicateJob_button {",
                "            width: 150px;",
                "            display: inline-block;",
                "            margin-left: auto;",
                "            margin-right: auto;",
                "            border: 1px solid #AAA;",
                "            background: none repeat scroll 0% 0% #EDEDED;",
                "            color: #4D8C0A;",
                "            font-weight: bold;",
                "            padding: 3px;",
                "        }",
                "        .tableJobDuplicate {",
                "            width: 100%;",
                "        }",
                "    </style>",
                "")))
        End Sub

        Private Sub BuildMainContent(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    ")))
            parser.AddParsedSubObject(BuildUserValidator())
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    ")))

            lblInfo = NewLabel("lblInfo", "")
            lblInfo.TemplateControl = Me
            lblInfo.ForeColor = Color.Blue
            parser.AddParsedSubObject(lblInfo)
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    <div align=""center"">", "        ")))

            lblCommandError = NewLabel("lblCommandError", "")
            lblCommandError.TemplateControl = Me
            lblCommandError.ForeColor = Color.Red
            lblCommandError.Font.Size = FontUnit.Larger
            parser.AddParsedSubObject(lblCommandError)
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    </div>", "    ")))

            parser.AddParsedSubObject(BuildUndeletePanel())
            parser.AddParsedSubObject(PageLiteral(vbCrLf))
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    ")))
            parser.AddParsedSubObject(BuildListPanel())
            parser.AddParsedSubObject(PageLiteral(vbCrLf))
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "   ")))
            parser.AddParsedSubObject(BuildGSCommandPanel())
            parser.AddParsedSubObject(PageLiteral(vbCrLf))
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    ")))
            parser.AddParsedSubObject(BuildNewJobPanel())
            parser.AddParsedSubObject(PageLiteral(vbCrLf))
            parser.AddParsedSubObject(PageLiteral(JoinLines("", "    ")))
            parser.AddParsedSubObject(BuildFileParserPanel())
            parser.AddParsedSubObject(PageLiteral(vbCrLf))
        End Sub

        Private Function BuildUserValidator() As CustomValidator
            Dim validator As New CustomValidator()
            valUser = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valUser"
            validator.ErrorMessage = "There has been an unexpected error with the GalraTro Console."
            DirectCast(validator, IParserAccessor).AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        Private Function BuildUndeletePanel() As Panel
            Dim pnl As Panel = NewPanel("pnlUndelete", False)
            pnlUndelete = pnl
            Dim parser As IParserAccessor = pnl

            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "         <table class=""tableJobDuplicate"">",
                "             <tr>",
                "                 <td colspan=""2"">         ",
                "                      ")))
            lblDeleteJob = NewLabel("lblDeleteJob", "")
            lblDeleteJob.CssClass = "jobDelete_Title"
            parser.AddParsedSubObject(lblDeleteJob)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "   <br />",
                "                 </td>",
                "            </tr>",
                "             <tr>",
                "                 <td>",
                "                     ")))

            Label1 = NewLabel("Label1", "Restore the deleted job from the database")
            parser.AddParsedSubObject(Label1)
            parser.AddParsedSubObject(New LiteralControl(CellBreak()))
            btnRestore = NewButton("btnRestore", "duplicateJob_button", "Restore")
            parser.AddParsedSubObject(btnRestore)
            parser.AddParsedSubObject(New LiteralControl(RowBreak()))

            Label2 = NewLabel("Label2", "Use imported job settings to override the previously deleted")
            parser.AddParsedSubObject(Label2)
            parser.AddParsedSubObject(New LiteralControl(CellBreak()))
            btnRecreate = NewButton("btnRecreate", "duplicateJob_button", "Recreate")
            parser.AddParsedSubObject(btnRecreate)
            parser.AddParsedSubObject(New LiteralControl(RowBreak()))

            Label3 = NewLabel("Label3", "Do not do anything, go back to job list")
            parser.AddParsedSubObject(Label3)
            parser.AddParsedSubObject(New LiteralControl(CellBreak()))
            btnDontGoToRecord = NewButton("btnDontGoToRecord", "duplicateJob_button", "Cancel")
            parser.AddParsedSubObject(btnDontGoToRecord)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "                 </td>",
                "              </tr>",
                "            ",
                "         </table>",
                "    ")))
            Return pnl
        End Function

        Private Shared Function CellBreak() As String
            Return JoinLines(
                "",
                "                 </td>",
                "                 <td width=""160px"">",
                "                     ")
        End Function

        Private Shared Function RowBreak() As String
            Return JoinLines(
                "",
                "                 </td>",
                "             </tr>",
                "             <tr>",
                "                 <td>",
                "                     ")
        End Function

        Private Function BuildListPanel() As Panel
            Dim pnl As Panel = NewPanel("pnlList", True)
            pnlList = pnl
            Dim parser As IParserAccessor = pnl

            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        ")))
            parser.AddParsedSubObject(BuildListGrid())
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        Jobs per page:", "        ")))
            parser.AddParsedSubObject(BuildPageSizeList())
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Jobs: ")))

            lblCount = NewLabel("lblCount", "")
            lblCount.ForeColor = Color.Blue
            parser.AddParsedSubObject(lblCount)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        ")))

            btnNew = NewButton("btnNew", "details_button", "New")
            parser.AddParsedSubObject(btnNew)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        <br />", "        Filter (Job Name): ")))

            Dim filterBox As New TextBox()
            FilterList = filterBox
            filterBox.ApplyStyleSheetSkin(Me)
            filterBox.ID = "FilterList"
            filterBox.Width = New Unit(400, UnitType.Pixel)
            parser.AddParsedSubObject(filterBox)
            parser.AddParsedSubObject(New LiteralControl(" "))

            btnFilterList = NewButton("btnFilterList", "details_button", "Filter")
            parser.AddParsedSubObject(btnFilterList)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "        <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>",
                "   ")))
            Return pnl
        End Function

        Private Function BuildListGrid() As GridView
            Dim grid As New GridView()
            grdList = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdList"
            grid.AllowPaging = True
            grid.AllowSorting = True
            grid.AutoGenerateSelectButton = True
            grid.AutoGenerateColumns = False
            grid.CssClass = "grid"
            grid.HeaderStyle.CssClass = "gridview-header"
            grid.ShowFooter = True

            Dim jobIdField As New BoundField()
            jobIdField.DataField = "JID"
            jobIdField.HeaderText = "Job ID"
            jobIdField.SortExpression = "JID"
            jobIdField.ItemStyle.CssClass = "Hide"
            jobIdField.HeaderStyle.CssClass = "Hide"
            grid.Columns.Add(jobIdField)

            Dim jobNameField As New BoundField()
            jobNameField.DataField = "JobName"
            jobNameField.HeaderText = "Job Name"
            jobNameField.SortExpression = "JobName"
            grid.Columns.Add(jobNameField)

            Dim descriptionField As New BoundField()
            descriptionField.DataField = "Description"
            descriptionField.HeaderText = "Description"
            descriptionField.SortExpression = "Description"
            grid.Columns.Add(descriptionField)

            grid.PagerSettings.FirstPageImageUrl = "~/images/arrow_left.png"
            grid.PagerSettings.LastPageImageUrl = "~/images/arrow_right.png"
            grid.PagerSettings.Mode = PagerButtons.NextPreviousFirstLast
            grid.PagerSettings.NextPageImageUrl = "~/images/arrow-right.png"
            grid.PagerSettings.PreviousPageImageUrl = "~/images/arrow-left.png"

            AddHandler grid.RowDataBound, AddressOf grdList_RowDataBound
            Return grid
        End Function

        Private Function BuildPageSizeList() As DropDownList
            Dim list As New DropDownList()
            ddlPageSize = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "ddlPageSize"
            list.AutoPostBack = True
            For Each size As String In New String() {"10", "25", "50"}
                Dim item As New ListItem()
                item.Text = size
                item.Value = size
                list.Items.Add(item)
            Next
            Return list
        End Function

        Private Function BuildGSCommandPanel() As Panel
            Dim pnl As Panel = NewPanel("pnlGSCommand", False)
            pnlGSCommand = pnl
            DirectCast(pnl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            Dim parser As IParserAccessor = pnl

            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        ")))
            Dim builder As New usercontrols_command_line_builder_ascx()
            builder1 = builder
            builder.InitializeAsUserControl(Me.Page)
            builder.ID = "builder1"
            parser.AddParsedSubObject(builder)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "        <div style=""margin-left:20%; margin-right:auto; padding-top: 20px;"">",
                "            ")))

            btnSave = NewCommandButton("btnSave", "Save Command", 150)
            parser.AddParsedSubObject(btnSave)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "            ")))
            btnDeleteJob = NewCommandButton("btnDeleteJob", "Delete Job", 150)
            parser.AddParsedSubObject(btnDeleteJob)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "            ")))
            btnCancelCommand = NewCommandButton("btnCancelCommand", "Cancel", 150)
            parser.AddParsedSubObject(btnCancelCommand)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        </div>", "    ")))
            Return pnl
        End Function

        Private Function BuildNewJobPanel() As Panel
            Dim pnl As Panel = NewPanel("pnlNewJob", False)
            pnlNewJob = pnl
            DirectCast(pnl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            Dim parser As IParserAccessor = pnl

            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "        <h1>Create a New GalraTro Job</h1><br /><br />",
                "        <hr />",
                "        <h1>Job Builder</h1>",
                "        <p>Build a GalraTro Job using a web based version of our GalraTro interface</p>",
                "        ")))
            btnGSCommand = NewLinkButton("btnGSCommand", "Create using Job Builder")
            parser.AddParsedSubObject(btnGSCommand)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "<br /><br />",
                "        <hr />",
                "        <h1>Job Templates</h1>",
                "        <p>Build a GalraTro Job using a our predefined templates containing all of the relevant options</p><br /><br />",
                "        ")))

            btnTemplateLocal = NewLinkButton("btnTemplateLocal", "Local File System <-> Local File System")
            parser.AddParsedSubObject(btnTemplateLocal)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "<br />",
                "        <p>Syncronizing between two folders on a Windows User's Desktop, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />",
                "        ")))

            btnTemplateSMB = NewLinkButton("btnTemplateSMB", "Local File System <-> Network Share")
            parser.AddParsedSubObject(btnTemplateSMB)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "<br />",
                "        <p>Syncronizing between a folder on a Windows User's Desktop and a network share, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />",
                "        ")))

            btnTemplateWebDAV = NewLinkButton("btnTemplateWebDAV", "Local File System <-> WebDAV Server")
            parser.AddParsedSubObject(btnTemplateWebDAV)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "<br />",
                "        <p>Syncronizing between a folder on a Windows User's Desktop and a WebDAV Server, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />",
                "        <hr />",
                "        <h1>TIX Importer</h1>",
                "        <p>Build a GalraTro Job using a web based version of our GalraTro interface</p>",
                "        ")))

            btnFileParser = NewLinkButton("btnFileParser", "Import from TIX File")
            parser.AddParsedSubObject(btnFileParser)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("<br /><br />", "    ")))
            Return pnl
        End Function

        Private Function BuildFileParserPanel() As Panel
            Dim pnl As Panel = NewPanel("pnlFileParser", False)
            pnlFileParser = pnl
            DirectCast(pnl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            Dim parser As IParserAccessor = pnl

            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        ")))
            Dim parserControl As New usercontrols_tix_parser_ascx()
            tix = parserControl
            parserControl.InitializeAsUserControl(Me.Page)
            parserControl.ID = "tix"
            parser.AddParsedSubObject(parserControl)
            parser.AddParsedSubObject(New LiteralControl(JoinLines(
                "",
                "        <div style=""margin-left:35%; margin-right:auto; padding-top: 20px;"">",
                "            ")))

            btnParseComplete = NewCommandButton("btnParseComplete", "Finish Import", 110)
            parser.AddParsedSubObject(btnParseComplete)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "            ")))
            btnCancelFileParser = NewCommandButton("btnCancelFileParser", "Cancel", 110)
            parser.AddParsedSubObject(btnCancelFileParser)
            parser.AddParsedSubObject(New LiteralControl(JoinLines("", "        </div>", "    ")))
            Return pnl
        End Function
    End Class
End Namespace
