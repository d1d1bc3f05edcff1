' Builds the upload page's control tree at runtime: the page subclasses Admin_UploadMPR, attaches
' to a master page, and fills two content placeholders through template callbacks.
' FrameworkInitialize drives the work by calling BuildControlTree, which registers
' BuildContentHead and BuildContentMain. The main builder calls one Build function per server
' control, and each assigns the base class's control field before configuring it, so the click
' handler can reach those controls later. A shared dependency list is assembled on the first
' construction and reused by every later instance.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_uploadmpr_aspx
        Inherits Global.Admin_UploadMPR

        ''' <summary>
        ''' Shared across all instances; guards the one-time construction of the dependency list
        ''' below.
        ''' </summary>
        Private Shared s_initialized As Boolean
        ''' <summary>
        ''' Built once in the constructor and handed to AddWrappedFileDependencies on each request,
        ''' so a change to any listed file makes the framework recompile the page.
        ''' </summary>
        Private Shared s_fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/UploadMPR.aspx"
            If Not s_initialized Then
                ' An upper bound of 3 gives four entries: the markup, the master page and its
                ' code, and this page's code-behind.
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/UploadMPR.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/UploadMPR.aspx.vb"
                s_fileDependencies = GetWrappedFileDependencies(dependencies)
                s_initialized = True
            End If
            ' Runs on every construction, not only the first; ScriptTimeout is measured in
            ' seconds.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False means handlers are not wired up by method name, so events must be attached with
        ''' Handles, as btnContinue_Click is.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ' Content of the head placeholder.
        <DebuggerNonUserCode()>
        Private Sub BuildContentHead(ByVal ctrl As Control)
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildValUser() As CustomValidator
            Dim validator As New CustomValidator()
            ' Assigned to the inherited field first so the code-behind can set ErrorMessage and
            ' IsValid on this same instance.
            valUser = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valUser"
            ' Default text; btnContinue_Click replaces it whenever it reports a message.
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim parser As IParserAccessor = validator
            ' The asterisk is the validator's inline content, shown where it sits when the
            ' validator is invalid.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblInfo() As Label
            Dim label As New Label()
            lblInfo = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblInfo"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUploadENC() As FileUpload
            Dim upload As New FileUpload()
            UploadENC = upload
            upload.TemplateControl = Me
            upload.ApplyStyleSheetSkin(Me)
            upload.ID = "UploadENC"
            upload.Width = New Unit(500.0, UnitType.Pixel)
            Return upload
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnContinue() As Button
            Dim button As New Button()
            btnContinue = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.CssClass = "details_button"
            button.Text = "Continue"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblResults() As Label
            Dim label As New Label()
            lblResults = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblResults"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPnlResults() As Panel
            Dim panel As New Panel()
            pnlResults = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlResults"
            ' Starts hidden; btnContinue_Click makes it visible after a stored upload.
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            ' The results label is built inside the panel, so hiding the panel also hides the
            ' label.
            parser.AddParsedSubObject(BuildLblResults())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return panel
        End Function

        ' Creates a literal that belongs to this page.
        <DebuggerNonUserCode()>
        Private Function BuildLiteral(ByVal text As String) As LiteralControl
            Dim literal As New LiteralControl(text)
            literal.TemplateControl = Me
            Return literal
        End Function

        ' Content of the main placeholder.
        <DebuggerNonUserCode()>
        Private Sub BuildContentMain(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' Children are added in render order: validator, info label, introductory markup, file
            ' picker, button, then the results panel.
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildValUser())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildLblInfo())
            parser.AddParsedSubObject(BuildLiteral("<br />" & vbCrLf & "    <p>Allows an administrator to upload individual ENP files or a ZIP file of multiple ENP files for the RoboForm Managed Console to read Users Master Passwords.</p>" & vbCrLf & "    <hr />" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildUploadENC())
            parser.AddParsedSubObject(BuildLiteral("<br />" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildBtnContinue())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildPnlResults())
            parser.AddParsedSubObject(BuildLiteral(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As admin_uploadmpr_aspx)
            ctrl.Title = ""
            ' Set during tree building, ahead of the content templates that target the master
            ' page's placeholders.
            ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            InitializeCulture()
            ' These IDs must match the ContentPlaceHolder IDs in JALVIRIOConsole.master, or the content
            ' has nowhere to go.
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildContentHead)))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildContentMain)))
            Dim parser As IParserAccessor = ctrl
            ' Only whitespace literals sit at page level; all visible content lives in the two
            ' placeholders.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first; then the tree is built, dependencies are attached,
            ' and request validation is switched on so form and query values are checked when they
            ' are read.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            AddWrappedFileDependencies(s_fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value for this compiled page type instead of computing one at
            ' runtime.
            Return 1420449544
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates entirely to the base page pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
