Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class admin_validatepasscards_aspx
        Inherits Global.Admin_ValidatePasscards

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/ValidatePasscards.aspx"
            If Not initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/ValidatePasscards.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/ValidatePasscards.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildControlHeadLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlContent1(ByVal container As Control)
            Dim literal As LiteralControl = BuildControlHeadLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlMainStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlValidatorLiteral() As LiteralControl
            Dim literal As New LiteralControl("*")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlvalUser() As CustomValidator
            Dim validator As New CustomValidator()
            valUser = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valUser"
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim literal As LiteralControl = BuildControlValidatorLiteral()
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(literal)
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlAfterValidatorLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControllblInfo() As Label
            Dim lbl As New Label()
            lblInfo = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblInfo"
            lbl.Text = ""
            lbl.ForeColor = System.Drawing.Color.Blue
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlDescriptionLiteral() As LiteralControl
            Dim literal As New LiteralControl("<br />" & vbCrLf & _
                "    <p>Allows an administrator to check that the Server Master Password successfully decrypts all passcards stored for their company (WRONG/VALID)." & vbCrLf & _
                "    Also, checks the relative strength of the password stored in each passcard (STRONG/WEAK/NOT_FOUND).</p>" & vbCrLf & _
                "    <br />" & vbCrLf & _
                "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnValidate() As Button
            Dim btn As New Button()
            btnValidate = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnValidate"
            btn.CssClass = "details_button"
            btn.Text = "Validate"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlAfterButtonLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "     <br />" & vbCrLf & "     <br /> <hr>" & vbCrLf & "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPanelStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControllblResults() As Label
            Dim lbl As New Label()
            lblResults = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblResults"
            lbl.Text = ""
            lbl.ForeColor = System.Drawing.Color.Blue
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlDivStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    <div style=""overflow: auto; height: 350px; width: 750px;"">" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlboxResults() As TextBox
            Dim box As New TextBox()
            boxResults = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "boxResults"
            box.Width = New Unit(5000.0R, UnitType.Pixel)
            box.Height = New Unit(5000.0R, UnitType.Pixel)
            box.TextMode = TextBoxMode.MultiLine
            box.ReadOnly = True
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPanelEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlpnlResults() As Panel
            Dim pnl As New Panel()
            pnlResults = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlResults"
            pnl.Visible = False
            Dim startLiteral As LiteralControl = BuildControlPanelStartLiteral()
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(startLiteral)
            parser.AddParsedSubObject(BuildControllblResults())
            parser.AddParsedSubObject(BuildControlDivStartLiteral())
            parser.AddParsedSubObject(BuildControlboxResults())
            parser.AddParsedSubObject(BuildControlPanelEndLiteral())
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlMainEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlContent2(ByVal container As Control)
            Dim startLiteral As LiteralControl = BuildControlMainStartLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(startLiteral)
            parser.AddParsedSubObject(BuildControlvalUser())
            parser.AddParsedSubObject(BuildControlAfterValidatorLiteral())
            parser.AddParsedSubObject(BuildControllblInfo())
            parser.AddParsedSubObject(BuildControlDescriptionLiteral())
            parser.AddParsedSubObject(BuildControlbtnValidate())
            parser.AddParsedSubObject(BuildControlAfterButtonLiteral())
            parser.AddParsedSubObject(BuildControlpnlResults())
            parser.AddParsedSubObject(BuildControlMainEndLiteral())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As admin_validatepasscards_aspx)
            page.Title = ""
            page.MasterPageFile = "~/JALVIRIOConsole.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent2)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 906213251
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
