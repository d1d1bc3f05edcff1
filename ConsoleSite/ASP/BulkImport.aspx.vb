' Builds the bulk-import administration page's control tree at runtime on top of the
' Admin_BulkImport class it inherits. FrameworkInitialize drives construction: __BuildControlTree
' sets the master page and registers two content templates, each backed by a builder method that
' creates literals and server controls and adds them in markup order through
' IParserAccessor.AddParsedSubObject. Each named builder also stores its control in the matching
' inherited field (valUser, pnlPassword, passwordField, btnContinue and so on), which is how the
' inherited class reaches these instances. The file-dependency list is computed by the first
' instance, kept in shared fields and reattached to every later instance. Every created control is
' also passed to an optional trace helper located by reflection, and that call does nothing when
' the helper cannot be loaded.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_bulkimport_aspx
        Inherits Global.Admin_BulkImport

        ''' <summary>
        ''' Shared across all instances in the AppDomain; the first constructor sets it so the
        ''' dependency list is built only once.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list that GetWrappedFileDependencies returns. It is typed
        ''' as Object because it is only handed back to AddWrappedFileDependencies and never
        ''' inspected here.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the type's shared fields are initialized. If the helper type or
        ''' method cannot be found this stays Nothing, and every later __PageInspector_SetTraceData
        ''' call then returns without doing anything.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' The base constructor runs first, so the inherited Admin_BulkImport members exist
            ' before any property below is assigned.
            MyBase.New()
            ' Sets the page's own app-relative path, which the runtime uses to resolve relative
            ' paths such as the master page reference.
            Me.AppRelativeVirtualPath = "~/Admin/BulkImport.aspx"
            If Not __initialized Then
                ' A VB array bound of 3 gives four elements, indices 0 through 3, one for each
                ' path assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/BulkImport.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/BulkImport.aspx.vb"
                ' Converts the four virtual paths into the runtime's dependency form. The result
                ' is stored in the shared field, so later instances reuse it without recomputing.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after the shared field has been filled, so a later instance that sees
                ' True also finds __fileDependencies populated.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 allows about 347 days before the
            ' runtime may abort a long import. It sits outside the once-only block because it
            ' applies to the current request, not to the type.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off by-name wiring of handlers such as Page_Load. The inherited
        ''' class must therefore attach its event handlers explicitly, for example with Handles
        ''' clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' This lone line break is the entire content placed in the master's head region (see
            ' __BuildControlContent1).
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            ' The array is passed unchanged to the reflected trace method. Its numeric entries are
            ' not read anywhere in this class.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 230, 2, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Passing False for throwOnError makes GetType return Nothing instead of throwing when
            ' the assembly is absent, so pages still work on servers without it.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method of that name exists, which also
                ' leaves tracing disabled.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' Invoking with Nothing as the target calls the helper as a shared method. Any
                ' exception it throws surfaces wrapped in a TargetInvocationException.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            ' AddParsedSubObject is reached through the interface because the container exposes it
            ' as an explicit IParserAccessor member.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 323, 6, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            ' Becomes the validator's inline text, shown next to the field when validation fails,
            ' while ErrorMessage is the longer text meant for a summary.
            Dim literal As New System.Web.UI.LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 463, 1, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlvalUser() As System.Web.UI.WebControls.CustomValidator
            Dim validator As New System.Web.UI.WebControls.CustomValidator()
            ' Stored in the inherited field before configuration, so the inherited class sees this
            ' exact instance.
            Me.valUser = validator
            validator.TemplateControl = Me
            ' The skin is applied before ID and ErrorMessage are set, so those explicit values
            ' take precedence over any skin value.
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valUser"
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            Dim parser As System.Web.UI.IParserAccessor = validator
            ' Because a validator is a Label, adding a lone literal sets its Text to "*" rather
            ' than creating a child control.
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 329, 157, False})
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 486, 6, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblInfo() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblInfo = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblInfo"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 492, 66, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            ' Static introduction and warning text placed between the status label and the
            ' password panel. It contains no server controls, so changing it affects only the
            ' rendered HTML.
            Dim literal As New System.Web.UI.LiteralControl("<br />" & vbCrLf & _
                "    <p>Allows an administrator to upload a ZIP of multiple RoboForm Files to be automatically added to the SQL Server database.</p>" & vbCrLf & _
                "    <p style=""color: #FF0000"">This will add all RoboForm Files to the Valrabex Management Console. This could potentially include personal and sensitive information. If you are unsure, please do not proceed.</p>" & vbCrLf & _
                "    <p style=""color: #FF0000"">You take full responsiblity for all data added to the Console through this function.</p>" & vbCrLf & _
                "    <hr />" & vbCrLf & _
                "        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 558, 491, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1108, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblFilePassword() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblFilePassword = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblFilePassword"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1122, 74, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            <br /><br />" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1196, 40, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds a text box with Visible False, so it is never rendered to the browser and the
        ''' user cannot edit it. Any value it holds is set by server code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtZIPFileName() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtZIPFileName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtZIPFileName"
            textBox.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1236, 66, False})
            Return textBox
        End Function

        ''' <summary>
        ''' Built the same way as txtZIPFileName: hidden, unrendered and filled only by server code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRFFileName() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtRFFileName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRFFileName"
            textBox.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1302, 65, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1367, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpasswordField() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.passwordField = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "passwordField"
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            ' 200.0R is a Double literal, and UnitType.Pixel makes the width render as 200px.
            textBox.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1381, 83, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1464, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnConfirmPass() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnConfirmPass = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnConfirmPass"
            button.CssClass = "details_button"
            button.Text = "Confirm"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1478, 90, False})
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1568, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnCancelPass() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnCancelPass = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnCancelPass"
            button.CssClass = "details_button"
            button.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1582, 88, False})
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            <br /><br />" & vbCrLf & "            <hr />" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1670, 56, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlPassword() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlPassword = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlPassword"
            ' While the panel is hidden, none of its children render, including the password field
            ' and both buttons.
            panel.Visible = False
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            Dim parser As System.Web.UI.IParserAccessor = panel
            ' Children are added in the order they render: label, line breaks, the two hidden
            ' file-name boxes, password field, Confirm, Cancel, then a closing horizontal rule.
            parser.AddParsedSubObject(leadingLiteral)
            Dim passwordLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblFilePassword()
            parser.AddParsedSubObject(passwordLabel)
            Dim breakLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            parser.AddParsedSubObject(breakLiteral)
            Dim zipFileNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtZIPFileName()
            parser.AddParsedSubObject(zipFileNameBox)
            Dim rfFileNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtRFFileName()
            parser.AddParsedSubObject(rfFileNameBox)
            Dim beforePasswordLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            parser.AddParsedSubObject(beforePasswordLiteral)
            Dim passwordBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlpasswordField()
            parser.AddParsedSubObject(passwordBox)
            Dim beforeConfirmLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            parser.AddParsedSubObject(beforeConfirmLiteral)
            Dim confirmButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnConfirmPass()
            parser.AddParsedSubObject(confirmButton)
            Dim beforeCancelLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            parser.AddParsedSubObject(beforeCancelLiteral)
            Dim cancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnCancelPass()
            parser.AddParsedSubObject(cancelButton)
            Dim trailingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1049, 689, False})
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            ' Opens the table and the Sub-Folder row. The table's closing tags come from later
            ' literals (control18, control19, control20, control23), so these builder calls must
            ' keep their order or the HTML will be left unbalanced.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & _
                "        <table>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td>" & vbCrLf & _
                "                    Sub-Folder:" & vbCrLf & _
                "                </td>" & vbCrLf & _
                "                <td>" & vbCrLf & _
                "                    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1738, 157, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1953, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlddlFilePath() As System.Web.UI.WebControls.DropDownList
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            Me.ddlFilePath = dropDown
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlFilePath"
            ' AutoPostBack submits the form as soon as the selection changes, which lets the
            ' server raise SelectedIndexChanged without a separate button.
            dropDown.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 1979, 72, False})
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2051, 1, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnEditFilePath() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnEditFilePath = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnEditFilePath"
            button.CssClass = "details_button"
            button.Text = "Edit"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2052, 88, False})
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2140, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlFilePath() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlFilePath = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlFilePath"
            ' Visible is True by default, so setting it here only makes the panel's initial state
            ' explicit.
            panel.Visible = True
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(leadingLiteral)
            Dim filePathList As System.Web.UI.WebControls.DropDownList = Me.__BuildControlddlFilePath()
            parser.AddParsedSubObject(filePathList)
            Dim spaceLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control15()
            parser.AddParsedSubObject(spaceLiteral)
            Dim editButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnEditFilePath()
            parser.AddParsedSubObject(editButton)
            Dim trailingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control16()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1895, 279, False})
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2174, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlFilePath() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.FilePath = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "FilePath"
            textBox.Width = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            textBox.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 2196, 74, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            ' Closes the Sub-Folder row and opens a row with a two-column cell for the upload
            ' control. The same markup recurs in control19 and control20.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td colspan=""2"">" & vbCrLf & _
                "                    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2270, 116, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlUploadFile() As System.Web.UI.WebControls.FileUpload
            Dim upload As New System.Web.UI.WebControls.FileUpload()
            Me.UploadFile = upload
            upload.TemplateControl = Me
            upload.ApplyStyleSheetSkin(Me)
            upload.ID = "UploadFile"
            ' The field is 500px wide so long client file paths stay readable.
            upload.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {upload, Nothing, 2386, 63, False})
            Return upload
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td colspan=""2"">" & vbCrLf & _
                "                    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2449, 116, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnContinue() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnContinue = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.CssClass = "details_button"
            button.Text = "Continue"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2565, 88, False})
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "            <tr>" & vbCrLf & _
                "                <td colspan=""2"">" & vbCrLf & _
                "                    ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2653, 116, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2827, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblResults() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblResults = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblResults"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2853, 69, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2922, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlResults() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlResults = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlResults"
            panel.Visible = False
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control21()
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(leadingLiteral)
            Dim resultsLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblResults()
            parser.AddParsedSubObject(resultsLabel)
            Dim trailingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control22()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 2769, 187, False})
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
            ' Closes the last row and the table opened in control13.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & _
                "                </td>" & vbCrLf & _
                "            </tr>" & vbCrLf & _
                "        </table>" & vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2956, 62, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(leadingLiteral)
            Dim validator As System.Web.UI.WebControls.CustomValidator = Me.__BuildControlvalUser()
            parser.AddParsedSubObject(validator)
            Dim afterValidatorLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            parser.AddParsedSubObject(afterValidatorLiteral)
            Dim infoLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblInfo()
            parser.AddParsedSubObject(infoLabel)
            Dim introLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            parser.AddParsedSubObject(introLiteral)
            ' The password panel comes before the table, so when it is shown it appears above the
            ' sub-folder and upload rows.
            Dim passwordPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlPassword()
            parser.AddParsedSubObject(passwordPanel)
            Dim tableStartLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            parser.AddParsedSubObject(tableStartLiteral)
            Dim filePathPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlFilePath()
            parser.AddParsedSubObject(filePathPanel)
            Dim beforeFilePathLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control17()
            parser.AddParsedSubObject(beforeFilePathLiteral)
            Dim filePathBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlFilePath()
            parser.AddParsedSubObject(filePathBox)
            Dim beforeUploadLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            parser.AddParsedSubObject(beforeUploadLiteral)
            Dim upload As System.Web.UI.WebControls.FileUpload = Me.__BuildControlUploadFile()
            parser.AddParsedSubObject(upload)
            Dim beforeContinueLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control19()
            parser.AddParsedSubObject(beforeContinueLiteral)
            Dim continueButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            Dim beforeResultsLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control20()
            parser.AddParsedSubObject(beforeResultsLiteral)
            Dim resultsPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlResults()
            parser.AddParsedSubObject(resultsPanel)
            Dim tableEndLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control23()
            parser.AddParsedSubObject(tableEndLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_bulkimport_aspx)
            ' An empty title here leaves any title to the master page markup or to the inherited
            ' class.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            ' Culture is set up before any content template runs, so culture-sensitive formatting
            ' during the build uses the request's culture.
            Me.InitializeCulture()
            ' The keys must match ContentPlaceHolder IDs in the master page; a key with no
            ' matching placeholder causes an error when the master is applied.
            Me.AddContentTemplate("cphHead", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' These literals hold only whitespace, the only kind of top-level content a page with
            ' a master page is allowed to have outside its content regions.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first so the page is ready for the control tree built on the next
            ' line.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            ' Links the page to the shared dependency list computed in the constructor, so a
            ' change to any of those four files invalidates this page.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query-string and cookie values, which are then
            ' checked when first read. Input containing markup-like text causes an exception at
            ' that point.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -715552200
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
