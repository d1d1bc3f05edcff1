Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Builds the page's control tree in code. It registers content for the master page's "cphHead"
    ''' and "cphMain" placeholders and places the validator, labels, checkbox and button in the
    ''' inherited fields that Admin_Purge's click handler reads and updates.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_purge_aspx
        Inherits Global.Admin_Purge

        ''' <summary>
        ''' Shared by every instance of the page. The first constructed page fills fileDependencies
        ''' and sets initialized, and later pages reuse the wrapped list.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/Purge.aspx"
            If Not initialized Then
                ' An upper bound of 3 gives four slots, one for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/Purge.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/Purge.aspx.vb"
                ' The wrapped list is cached here and attached to each page in
                ' FrameworkInitialize, so a change to any of these four files makes the page out
                ' of date.
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is in seconds. It is set on every construction, unlike the dependency
            ' list, which is built only once.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means handlers are not wired by method name, so a handler such as
        ''' btnContinue_Click runs only because it has a Handles clause.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Setting TemplateControl ties each static text chunk to this page, as the other Build
        ''' functions do for their controls.
        ''' </summary>
        Private Function BuildLiteral(ByVal text As String) As LiteralControl
            Dim literal As New LiteralControl(text)
            literal.TemplateControl = Me
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildLiteral(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildValUser() As CustomValidator
            Dim validator As New CustomValidator()
            ' The inherited valUser field is assigned before it is configured, so Admin_Purge
            ' works on the same object that goes into the tree. The purge handler later replaces
            ' ErrorMessage with its own text and sets IsValid to False.
            valUser = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valUser"
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim parser As IParserAccessor = validator
            ' The "*" becomes the validator's inner content and is rendered where the validator
            ' sits.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLblInfo() As Label
            Dim label As New Label()
            ' lblInfo gets blue, empty text here, and no code in these files changes it afterward.
            lblInfo = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblInfo"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildChkAgree() As CheckBox
            Dim checkBox As New CheckBox()
            ' btnContinue_Click reads chkAgree.Checked to decide whether to purge.
            chkAgree = checkBox
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.Text = "I understand this will affect historical reporting."
            checkBox.ID = "chkAgree"
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnContinue() As Button
            Dim button As New Button()
            ' Assigning the inherited btnContinue field is what lets the Handles btnContinue.Click
            ' clause in Admin_Purge receive the click.
            btnContinue = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.CssClass = "details_button"
            button.Text = "Continue"
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLblResults() As Label
            Dim label As New Label()
            lblResults = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblResults"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            ' The label starts hidden, and the click handler's Finally block makes it visible only
            ' when no error text was produced.
            label.Visible = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildValUser())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildLblInfo())
            parser.AddParsedSubObject(BuildLiteral("<br />" & vbCrLf &
                "    <p>Allows an administrator to Purge previously archived data to free up UserNames/Emails/etc...</p>" & vbCrLf &
                "    <p style=""color: Blue"">" & vbCrLf &
                "        Previously Archived Users, Group, Files, and Jobs will no longer be available for Reporting purposes." & vbCrLf &
                "    </p>" & vbCrLf &
                "    <hr />" & vbCrLf &
                "    "))
            parser.AddParsedSubObject(BuildChkAgree())
            parser.AddParsedSubObject(BuildLiteral("<br />" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildBtnContinue())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    <br />" & vbCrLf & "    <br />" & vbCrLf & "    <br />" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildLblResults())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As admin_purge_aspx)
            page.Title = ""
            page.MasterPageFile = "~/JALVIRIOConsole.master"
            InitializeCulture()
            ' The names passed here must match ContentPlaceHolder IDs in the master page set
            ' above, or the content has nowhere to go.
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(AddressOf BuildHeadContent))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(AddressOf BuildMainContent))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the tree is built, then the dependencies are
            ' attached. ValidateInput runs last so that form and query values are checked when
            ' they are first read.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            AddWrappedFileDependencies(fileDependencies)
            Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 901408059
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
