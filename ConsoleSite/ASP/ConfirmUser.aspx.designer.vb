Imports System.Drawing
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class confirmuser_aspx
        Inherits Global.ConfirmUser

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/ConfirmUser.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/ConfirmUser.aspx"
                dependencies(1) = "~/Default.master"
                dependencies(2) = "~/Default.master.vb"
                dependencies(3) = "~/ConfirmUser.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 223, 4, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim literal As LiteralControl = __BuildControl__control2()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 316, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div class=""header"">" & vbCrLf & "            <div class=""title"">" & vbCrLf & "                <h1>Welcome to the Valrabex Management Console</h1>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""main"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 363, 207, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim infoLabel As New Label()
            lblInfo = infoLabel
            infoLabel.ApplyStyleSheetSkin(Me)
            infoLabel.ID = "lblInfo"
            infoLabel.Text = ""
            infoLabel.ForeColor = Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {infoLabel, Nothing, 570, 66, False})
            Return infoLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            <div align=""center"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 636, 52, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim continueButton As New Button()
            btnContinue = continueButton
            continueButton.ApplyStyleSheetSkin(Me)
            continueButton.ID = "btnContinue"
            continueButton.CssClass = "details_button"
            continueButton.Text = "Continue"
            continueButton.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {continueButton, Nothing, 688, 104, False})
            Return continueButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 792, 18, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim literal As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 945, 1, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalLogin() As CustomValidator
            Dim loginValidator As New CustomValidator()
            valLogin = loginValidator
            loginValidator.ApplyStyleSheetSkin(Me)
            loginValidator.ID = "valLogin"
            loginValidator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim literal As LiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = loginValidator
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {loginValidator, Nothing, 810, 158, False})
            Return loginValidator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""clear"">" & vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 968, 87, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlVerify() As Panel
            Dim verifyPanel As New Panel()
            pnlVerify = verifyPanel
            verifyPanel.TemplateControl = Me
            verifyPanel.ApplyStyleSheetSkin(Me)
            verifyPanel.ID = "pnlVerify"
            Dim headerLiteral As LiteralControl = __BuildControl__control4()
            Dim infoLabel As Label
            Dim centerLiteral As LiteralControl
            Dim continueButton As Button
            Dim spacerLiteral As LiteralControl
            Dim loginValidator As CustomValidator
            Dim footerLiteral As LiteralControl
            Dim parser As IParserAccessor = verifyPanel
            parser.AddParsedSubObject(headerLiteral)
            infoLabel = __BuildControllblInfo()
            parser.AddParsedSubObject(infoLabel)
            centerLiteral = __BuildControl__control5()
            parser.AddParsedSubObject(centerLiteral)
            continueButton = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            spacerLiteral = __BuildControl__control6()
            parser.AddParsedSubObject(spacerLiteral)
            loginValidator = __BuildControlvalLogin()
            parser.AddParsedSubObject(loginValidator)
            footerLiteral = __BuildControl__control8()
            parser.AddParsedSubObject(footerLiteral)
            Me.__PageInspector_SetTraceData(New Object() {verifyPanel, Nothing, 322, 745, False})
            Return verifyPanel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1067, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div align=""center"">" & vbCrLf & "            <table style=""width: 500px;"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""right"">" & vbCrLf & "                        Email: " & vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1136, 260, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlEmail() As TextBox
            Dim emailBox As New TextBox()
            Email = emailBox
            emailBox.ApplyStyleSheetSkin(Me)
            emailBox.ID = "Email"
            emailBox.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {emailBox, Nothing, 1396, 55, False})
            Return emailBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1451, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim literal As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1585, 1, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCustomValidator1() As CustomValidator
            Dim emailValidator As New CustomValidator()
            CustomValidator1 = emailValidator
            emailValidator.ApplyStyleSheetSkin(Me)
            emailValidator.ID = "CustomValidator1"
            emailValidator.ErrorMessage = "Please check that Email is correct"
            Dim literal As LiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = emailValidator
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {emailValidator, Nothing, 1477, 131, False})
            Return emailValidator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""right"">" & vbCrLf & "                        Password: " & vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"">" & vbCrLf & "                         ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1608, 241, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPassword() As TextBox
            Dim passwordBox As New TextBox()
            Password = passwordBox
            passwordBox.ApplyStyleSheetSkin(Me)
            passwordBox.ID = "Password"
            passwordBox.TextMode = TextBoxMode.Password
            passwordBox.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {passwordBox, Nothing, 1849, 79, False})
            Return passwordBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1928, 151, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnLogin() As Button
            Dim loginButton As New Button()
            btnLogin = loginButton
            loginButton.ApplyStyleSheetSkin(Me)
            loginButton.ID = "btnLogin"
            loginButton.CssClass = "details_button"
            loginButton.Text = "Log In"
            Me.__PageInspector_SetTraceData(New Object() {loginButton, Nothing, 2079, 83, False})
            Return loginButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        <br />" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2162, 58, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSendLicData() As Button
            Dim sendButton As New Button()
            btnSendLicData = sendButton
            sendButton.ApplyStyleSheetSkin(Me)
            sendButton.ID = "btnSendLicData"
            sendButton.CssClass = "details_button"
            sendButton.Text = "License File Creation"
            CType(sendButton, IAttributeAccessor).SetAttribute("AutoPostBack", "True")
            sendButton.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {sendButton, Nothing, 2220, 141, False})
            Return sendButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        <br /><br />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2361, 132, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlAuthenticate() As Panel
            Dim authenticatePanel As New Panel()
            pnlAuthenticate = authenticatePanel
            authenticatePanel.TemplateControl = Me
            authenticatePanel.ApplyStyleSheetSkin(Me)
            authenticatePanel.ID = "pnlAuthenticate"
            authenticatePanel.Visible = False
            Dim tableStartLiteral As LiteralControl = __BuildControl__control10()
            Dim sendButton As Button
            Dim tableEndLiteral As LiteralControl
            Dim emailBox As TextBox
            Dim emailSpacerLiteral As LiteralControl
            Dim emailValidator As CustomValidator
            Dim passwordRowLiteral As LiteralControl
            Dim passwordBox As TextBox
            Dim buttonRowLiteral As LiteralControl
            Dim loginButton As Button
            Dim breakLiteral As LiteralControl
            Dim parser As IParserAccessor = authenticatePanel
            parser.AddParsedSubObject(tableStartLiteral)
            emailBox = __BuildControlEmail()
            parser.AddParsedSubObject(emailBox)
            emailSpacerLiteral = __BuildControl__control11()
            parser.AddParsedSubObject(emailSpacerLiteral)
            emailValidator = __BuildControlCustomValidator1()
            parser.AddParsedSubObject(emailValidator)
            passwordRowLiteral = __BuildControl__control13()
            parser.AddParsedSubObject(passwordRowLiteral)
            passwordBox = __BuildControlPassword()
            parser.AddParsedSubObject(passwordBox)
            buttonRowLiteral = __BuildControl__control14()
            parser.AddParsedSubObject(buttonRowLiteral)
            loginButton = __BuildControlbtnLogin()
            parser.AddParsedSubObject(loginButton)
            breakLiteral = __BuildControl__control15()
            parser.AddParsedSubObject(breakLiteral)
            sendButton = __BuildControlbtnSendLicData()
            parser.AddParsedSubObject(sendButton)
            tableEndLiteral = __BuildControl__control16()
            parser.AddParsedSubObject(tableEndLiteral)
            Me.__PageInspector_SetTraceData(New Object() {authenticatePanel, Nothing, 1073, 1432, False})
            Return authenticatePanel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2505, 2, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim startLiteral As LiteralControl = __BuildControl__control3()
            Dim verifyPanel As Panel
            Dim middleLiteral As LiteralControl
            Dim authenticatePanel As Panel
            Dim endLiteral As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(startLiteral)
            verifyPanel = __BuildControlpnlVerify()
            parser.AddParsedSubObject(verifyPanel)
            middleLiteral = __BuildControl__control9()
            parser.AddParsedSubObject(middleLiteral)
            authenticatePanel = __BuildControlpnlAuthenticate()
            parser.AddParsedSubObject(authenticatePanel)
            endLiteral = __BuildControl__control17()
            parser.AddParsedSubObject(endLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As confirmuser_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/Default.master"
            InitializeCulture()
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1374707239
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
