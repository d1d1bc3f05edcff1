Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_rffile_aspx
        Inherits Global.Admin_RFFile

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/RFFile.aspx"
            If Not initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/RFFile.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/RFFile.aspx.vb"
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

        Private Function BuildPageLiteral(text As String) As LiteralControl
            Dim result As New LiteralControl(text)
            result.TemplateControl = Me
            Return result
        End Function

        Private Function BuildDetailsButton(id As String, text As String) As Button
            Dim result As New Button()
            result.ApplyStyleSheetSkin(Me)
            result.ID = id
            result.CssClass = "details_button"
            result.Text = text
            Return result
        End Function

        Private Function BuildHeadScript() As LiteralControl
            Return BuildPageLiteral(vbCrLf &
                "    <script type=""text/javascript"">" & vbCrLf &
                "        function PopulateFileName() {" & vbCrLf &
                "            docName = document.getElementById(""ctl00_cphMain_UploadFile"").value;" & vbCrLf &
                "            foundLast = false;" & vbCrLf &
                "            inStr = 0;" & vbCrLf &
                "            while (foundLast == false) {" & vbCrLf &
                "                if (docName.indexOf(""\\"", 0) == -1) {" & vbCrLf &
                "                    foundLast = true;" & vbCrLf &
                "                }" & vbCrLf &
                "                else {" & vbCrLf &
                "                    inStr = docName.indexOf(""\\"", 0);" & vbCrLf &
                "                    docName = docName.slice(inStr + 1, docName.length);" & vbCrLf &
                "                }" & vbCrLf &
                "            }" & vbCrLf &
                "            document.getElementById(""ctl00_cphMain_FileName"").value = docName;" & vbCrLf &
                "            document.getElementById(""ctl00_cphMain_Description"").value = docName;" & vbCrLf &
                "        }" & vbCrLf &
                "    </script>" & vbCrLf)
        End Function

        Private Sub BuildHeadContent(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildHeadScript())
        End Sub

        Private Function BuildValUser() As CustomValidator
            Dim result As New CustomValidator()
            valUser = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "valUser"
            result.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return result
        End Function

        Private Function BuildLblInfo() As Label
            Dim result As New Label()
            lblInfo = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblInfo"
            result.Text = ""
            result.ForeColor = Color.Blue
            Return result
        End Function

        Private Sub BuildGrdListColumns(columns As DataControlFieldCollection)
            Dim fileIdField As New BoundField()
            fileIdField.DataField = "FID"
            fileIdField.HeaderText = "File ID"
            fileIdField.SortExpression = "FID"
            fileIdField.ItemStyle.CssClass = "Hide"
            fileIdField.HeaderStyle.CssClass = "Hide"
            columns.Add(fileIdField)

            Dim fileNameField As New BoundField()
            fileNameField.DataField = "FileName"
            fileNameField.HeaderText = "File Name"
            fileNameField.SortExpression = "FileName"
            columns.Add(fileNameField)

            Dim descriptionField As New BoundField()
            descriptionField.DataField = "Description"
            descriptionField.HeaderText = "Description"
            columns.Add(descriptionField)
        End Sub

        Private Sub BuildGrdListPager(settings As PagerSettings)
            settings.FirstPageImageUrl = "~/images/arrow_left.png"
            settings.LastPageImageUrl = "~/images/arrow_right.png"
            settings.Mode = PagerButtons.NextPreviousFirstLast
            settings.NextPageImageUrl = "~/images/arrow-right.png"
            settings.PreviousPageImageUrl = "~/images/arrow-left.png"
        End Sub

        Private Function BuildGrdList() As GridView
            Dim result As New GridView()
            grdList = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "grdList"
            result.AllowPaging = True
            result.AllowSorting = True
            result.AutoGenerateSelectButton = True
            result.AutoGenerateColumns = False
            result.CssClass = "grid"
            result.ShowFooter = True
            BuildGrdListColumns(result.Columns)
            BuildGrdListPager(result.PagerSettings)
            AddHandler result.RowDataBound, AddressOf grdList_RowDataBound
            Return result
        End Function

        Private Function BuildDdlPageSize() As DropDownList
            Dim result As New DropDownList()
            ddlPageSize = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "ddlPageSize"
            result.AutoPostBack = True
            result.Items.Add(New ListItem("10", "10"))
            result.Items.Add(New ListItem("25", "25"))
            result.Items.Add(New ListItem("50", "50"))
            Return result
        End Function

        Private Function BuildLblCount() As Label
            Dim result As New Label()
            lblCount = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblCount"
            result.Text = ""
            result.ForeColor = Color.Blue
            Return result
        End Function

        Private Function BuildFilterList() As TextBox
            Dim result As New TextBox()
            FilterList = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "FilterList"
            result.Width = New Unit(400.0R, UnitType.Pixel)
            Return result
        End Function

        Private Function BuildPnlList() As Panel
            Dim result As New Panel()
            pnlList = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlList"
            result.Visible = True
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(BuildGrdList())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Files per page:" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildDdlPageSize())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Files: "))
            parser.AddParsedSubObject(BuildLblCount())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            btnNew = BuildDetailsButton("btnNew", "New")
            parser.AddParsedSubObject(btnNew)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <br />" & vbCrLf & "        Filter (File Name): "))
            parser.AddParsedSubObject(BuildFilterList())
            parser.AddParsedSubObject(New LiteralControl(" "))
            btnFilterList = BuildDetailsButton("btnFilterList", "Filter")
            parser.AddParsedSubObject(btnFilterList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "    "))
            Return result
        End Function

        Private Function BuildPasswordField() As TextBox
            Dim result As New TextBox()
            passwordField = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "passwordField"
            result.TextMode = TextBoxMode.Password
            result.Width = New Unit(200.0R, UnitType.Pixel)
            Return result
        End Function

        Private Function BuildPnlPassword() As Panel
            Dim result As New Panel()
            pnlPassword = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlPassword"
            result.Visible = False
            result.ForeColor = Color.Blue
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            The Master Password on this File, does not match the Server Master Password." & vbCrLf &
                "            <br /><br />" & vbCrLf &
                "            Enter this File&#39;s Master Password:" & vbCrLf &
                "            <br /><br />" & vbCrLf &
                "            "))
            parser.AddParsedSubObject(BuildPasswordField())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnConfirmPass = BuildDetailsButton("btnConfirmPass", "Confirm")
            parser.AddParsedSubObject(btnConfirmPass)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnCancelPass = BuildDetailsButton("btnCancelPass", "Cancel")
            parser.AddParsedSubObject(btnCancelPass)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <br /><br />" & vbCrLf & "        "))
            Return result
        End Function

        Private Function BuildLblDelete() As Label
            Dim result As New Label()
            lblDelete = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblDelete"
            Return result
        End Function

        Private Function BuildPnlDelete() As Panel
            Dim result As New Panel()
            pnlDelete = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlDelete"
            result.Visible = False
            result.ForeColor = Color.Blue
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(BuildLblDelete())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <br />" & vbCrLf & "            <br />" & vbCrLf & "            "))
            btnRemoveFile = BuildDetailsButton("btnRemoveFile", "Remove")
            parser.AddParsedSubObject(btnRemoveFile)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnKeepFile = BuildDetailsButton("btnKeepFile", "Keep")
            parser.AddParsedSubObject(btnKeepFile)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnCancelDelete = BuildDetailsButton("btnCancelDelete", "Cancel")
            parser.AddParsedSubObject(btnCancelDelete)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <br />" & vbCrLf & "            <br />" & vbCrLf & "        "))
            Return result
        End Function

        Private Function BuildPnlUndelete() As Panel
            Dim result As New Panel()
            pnlUndelete = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlUndelete"
            result.Visible = False
            result.ForeColor = Color.Blue
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            A record already exists with this File Name. Would you like to Restore that record or Recreate a fresh File?" & vbCrLf &
                "            <br />" & vbCrLf &
                "            <br />" & vbCrLf &
                "            "))
            btnRestore = BuildDetailsButton("btnRestore", "Restore")
            parser.AddParsedSubObject(btnRestore)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnRecreate = BuildDetailsButton("btnRecreate", "Recreate")
            parser.AddParsedSubObject(btnRecreate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnDontGoToRecord = BuildDetailsButton("btnDontGoToRecord", "Cancel")
            parser.AddParsedSubObject(btnDontGoToRecord)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <br />" & vbCrLf & "            <br />" & vbCrLf & "        "))
            Return result
        End Function

        Private Function BuildFID() As TextBox
            Dim result As New TextBox()
            FID = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "FID"
            result.Enabled = False
            Return result
        End Function

        Private Function BuildPnlFID() As Panel
            Dim result As New Panel()
            pnlFID = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlFID"
            result.Visible = False
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        File ID:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildFID())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            "))
            Return result
        End Function

        Private Function BuildDdlFilePath() As DropDownList
            Dim result As New DropDownList()
            ddlFilePath = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "ddlFilePath"
            result.AutoPostBack = True
            Return result
        End Function

        Private Function BuildPnlFilePath() As Panel
            Dim result As New Panel()
            pnlFilePath = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlFilePath"
            result.Visible = False
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(BuildDdlFilePath())
            parser.AddParsedSubObject(New LiteralControl(" "))
            btnEditFilePath = BuildDetailsButton("btnEditFilePath", "Edit")
            parser.AddParsedSubObject(btnEditFilePath)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return result
        End Function

        Private Function BuildFilePath() As TextBox
            Dim result As New TextBox()
            FilePath = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "FilePath"
            result.Width = New Unit(250.0R, UnitType.Pixel)
            Return result
        End Function

        Private Function BuildUploadFile() As FileUpload
            Dim result As New FileUpload()
            UploadFile = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "UploadFile"
            CType(result, IAttributeAccessor).SetAttribute("onChange", "PopulateFileName()")
            Return result
        End Function

        Private Function BuildFileName() As TextBox
            Dim result As New TextBox()
            FileName = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "FileName"
            result.Width = New Unit(250.0R, UnitType.Pixel)
            result.Enabled = False
            result.BackColor = Color.FromArgb(204, 204, 204)
            Return result
        End Function

        Private Function BuildDescription() As TextBox
            Dim result As New TextBox()
            Description = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "Description"
            result.Width = New Unit(250.0R, UnitType.Pixel)
            Return result
        End Function

        Private Function BuildLatestFileDate() As TextBox
            Dim result As New TextBox()
            LatestFileDate = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "LatestFileDate"
            Return result
        End Function

        Private Function BuildPnlLatestFileDate() As Panel
            Dim result As New Panel()
            pnlLatestFileDate = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlLatestFileDate"
            result.Visible = False
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Latest File Date:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildLatestFileDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            "))
            Return result
        End Function

        Private Function BuildIssueDate() As TextBox
            Dim result As New TextBox()
            IssueDate = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "IssueDate"
            Return result
        End Function

        Private Function BuildRevokeDate() As TextBox
            Dim result As New TextBox()
            RevokeDate = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "RevokeDate"
            Return result
        End Function

        Private Function BuildFilterGroup() As TextBox
            Dim result As New TextBox()
            FilterGroup = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "FilterGroup"
            result.Width = New Unit(400.0R, UnitType.Pixel)
            Return result
        End Function

        Private Function BuildChkGroup() As CheckBoxList
            Dim result As New CheckBoxList()
            chkGroup = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "chkGroup"
            Return result
        End Function

        Private Function BuildGrdHistory() As GridView
            Dim result As New GridView()
            grdHistory = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "grdHistory"
            result.AutoGenerateColumns = True
            result.CssClass = "grid"
            result.Visible = False
            Return result
        End Function

        Private Function BuildPnlDetail() As Panel
            Dim result As New Panel()
            pnlDetail = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlDetail"
            result.Visible = False
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <h1>Edit RoboForm File Information: </h1>" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPnlPassword())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPnlDelete())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(BuildPnlUndelete())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table class=""details"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildPnlFID())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Sub-Folder:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildPnlFilePath())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            parser.AddParsedSubObject(BuildFilePath())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Upload File:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildUploadFile())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        File Name:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildFileName())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Description:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildDescription())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            "))
            parser.AddParsedSubObject(BuildPnlLatestFileDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Issue Date:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildIssueDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        Revoke Date:" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildRevokeDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td colspan = ""2"">" & vbCrLf &
                "                        Groups (Filter): "))
            parser.AddParsedSubObject(BuildFilterGroup())
            parser.AddParsedSubObject(New LiteralControl(" "))
            btnFilterGroup = BuildDetailsButton("btnFilterGroup", "Filter")
            parser.AddParsedSubObject(btnFilterGroup)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td colspan = ""2"">" & vbCrLf &
                "                        "))
            parser.AddParsedSubObject(BuildChkGroup())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "        <div class=""details_actions clear"">" & vbCrLf &
                "            "))
            btnSave = BuildDetailsButton("btnSave", "Save")
            parser.AddParsedSubObject(btnSave)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnHistory = BuildDetailsButton("btnHistory", "History")
            parser.AddParsedSubObject(btnHistory)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnDelete = BuildDetailsButton("btnDelete", "Archive")
            parser.AddParsedSubObject(btnDelete)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            btnCancel = BuildDetailsButton("btnCancel", "Cancel")
            parser.AddParsedSubObject(btnCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildGrdHistory())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return result
        End Function

        Private Sub BuildMainContent(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildPageLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildValUser())
            parser.AddParsedSubObject(BuildPageLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildLblInfo())
            parser.AddParsedSubObject(BuildPageLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildPnlList())
            parser.AddParsedSubObject(BuildPageLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildPnlDetail())
            parser.AddParsedSubObject(BuildPageLiteral(vbCrLf))
        End Sub

        Private Sub BuildControlTree(target As admin_rffile_aspx)
            target.Title = ""
            target.MasterPageFile = "~/JALVIRIOConsole.master"
            InitializeCulture()
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(AddressOf BuildHeadContent))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(AddressOf BuildMainContent))
            Dim parser As IParserAccessor = target
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            AddWrappedFileDependencies(fileDependencies)
            Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -661322092
        End Function

        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
