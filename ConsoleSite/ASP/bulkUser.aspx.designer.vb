Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class admin_bulkuser_aspx
    Inherits Global.Admin_BulkUser

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Admin/BulkUser.aspx"
        If (admin_bulkuser_aspx.__initialized = False) Then
            Dim dependencies(3) As String
            dependencies(0) = "~/Admin/BulkUser.aspx"
            dependencies(1) = "~/JALVIRIOConsole.master"
            dependencies(2) = "~/JALVIRIOConsole.master.vb"
            dependencies(3) = "~/Admin/BulkUser.aspx.vb"
            admin_bulkuser_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_bulkuser_aspx.__initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226, 2, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If (Not (helperType) Is Nothing) Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
        If (Not (__PageInspector_SetTraceDataMethod) Is Nothing) Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 319, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("*")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 459, 1, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlvalUser() As Global.System.Web.UI.WebControls.CustomValidator
        Dim __ctrl As Global.System.Web.UI.WebControls.CustomValidator
        __ctrl = New Global.System.Web.UI.WebControls.CustomValidator()
        Me.valUser = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "valUser"
        __ctrl.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control4()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 325, 157, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 482, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblInfo() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblInfo = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblInfo"
        __ctrl.Text = ""
        __ctrl.ForeColor = Global.System.Drawing.Color.Blue
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 488, 66, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("<br />" & vbCrLf & "    <p>Allows an administrator to upload a CSV of multiple Users to be automatically added to the SQL Server database.</p>" & vbCrLf & "    <p style=""color: Blue"">File must be in CSV (Comma Separated Values) format with the following fields: (UserName, DisplayName, Email, ConsolePassword, DeviceName, " & vbCrLf & "        GroupList)</p>" & vbCrLf & "    <p style=""color: Blue"">File can not contain double quote <strong>inside</strong> of " & vbCrLf & "        any field, or the File will be rejected</p>" & vbCrLf & "    <p style=""color: Blue"">UserName, Email and Password are required fields. The File " & vbCrLf & "        will be rejected if any record is missing one of these three values</p>" & vbCrLf & "    <p style=""font-size: x-small"">Example:</p>" & vbCrLf & "    <p style=""font-size: x-small""> ""testUser1"",""Test UserOne"",""testUser1@company.example"",""P@ssw0rd1"",""PC1"", " & vbCrLf & "        &quot;Group1, Group2&quot;</p>" & vbCrLf & "    <p style=""font-size: x-small""> ""testUser2"",""Test UserTwo"",""testUser2@company.example"",""P@ssw0rd2"",""PC2"", " & vbCrLf & "        &quot;Group2, Group3&quot;</p>" & vbCrLf & "    <hr />" & vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 554, 990, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUploadFile() As Global.System.Web.UI.WebControls.FileUpload
        Dim __ctrl As Global.System.Web.UI.WebControls.FileUpload
        __ctrl = New Global.System.Web.UI.WebControls.FileUpload()
        Me.UploadFile = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "UploadFile"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(500.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1544, 63, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("<br />" & vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1607, 12, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkUpdateUser() As Global.System.Web.UI.WebControls.CheckBox
        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox
        __ctrl = New Global.System.Web.UI.WebControls.CheckBox()
        Me.chkUpdateUser = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Allow Update of Existing Users"
        __ctrl.ID = "chkUpdateUser"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1619, 94, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("<br />" & vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1713, 12, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnContinue() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button
        __ctrl = New Global.System.Web.UI.WebControls.Button()
        Me.btnContinue = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btnContinue"
        __ctrl.CssClass = "details_button"
        __ctrl.Text = "Continue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1725, 88, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1813, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1877, 10, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblResults() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblResults = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblResults"
        __ctrl.Text = ""
        __ctrl.ForeColor = Global.System.Drawing.Color.Blue
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1887, 69, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1956, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlpnlResults() As Global.System.Web.UI.WebControls.Panel
        Dim __ctrl As Global.System.Web.UI.WebControls.Panel
        __ctrl = New Global.System.Web.UI.WebControls.Panel()
        Me.pnlResults = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "pnlResults"
        __ctrl.Visible = False
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control10()
        Dim resultsLabel As Global.System.Web.UI.WebControls.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        resultsLabel = Me.__BuildControllblResults()
        __parser.AddParsedSubObject(resultsLabel)
        trailingLiteral = Me.__BuildControl__control11()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1819, 155, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1974, 2, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control3()
        Dim continueButton As Global.System.Web.UI.WebControls.Button
        Dim beforeResultsLiteral As Global.System.Web.UI.LiteralControl
        Dim resultsPanel As Global.System.Web.UI.WebControls.Panel
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim userValidator As Global.System.Web.UI.WebControls.CustomValidator
        Dim afterValidatorLiteral As Global.System.Web.UI.LiteralControl
        Dim infoLabel As Global.System.Web.UI.WebControls.Label
        Dim instructionsLiteral As Global.System.Web.UI.LiteralControl
        Dim fileUpload As Global.System.Web.UI.WebControls.FileUpload
        Dim afterUploadLiteral As Global.System.Web.UI.LiteralControl
        Dim updateUserCheckBox As Global.System.Web.UI.WebControls.CheckBox
        Dim afterCheckBoxLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(openingLiteral)
        userValidator = Me.__BuildControlvalUser()
        __parser.AddParsedSubObject(userValidator)
        afterValidatorLiteral = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(afterValidatorLiteral)
        infoLabel = Me.__BuildControllblInfo()
        __parser.AddParsedSubObject(infoLabel)
        instructionsLiteral = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(instructionsLiteral)
        fileUpload = Me.__BuildControlUploadFile()
        __parser.AddParsedSubObject(fileUpload)
        afterUploadLiteral = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(afterUploadLiteral)
        updateUserCheckBox = Me.__BuildControlchkUpdateUser()
        __parser.AddParsedSubObject(updateUserCheckBox)
        afterCheckBoxLiteral = Me.__BuildControl__control8()
        __parser.AddParsedSubObject(afterCheckBoxLiteral)
        continueButton = Me.__BuildControlbtnContinue()
        __parser.AddParsedSubObject(continueButton)
        beforeResultsLiteral = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(beforeResultsLiteral)
        resultsPanel = Me.__BuildControlpnlResults()
        __parser.AddParsedSubObject(resultsPanel)
        closingLiteral = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(closingLiteral)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_bulkuser_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("cphHead", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("cphMain", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_bulkuser_aspx.__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1523534526
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
