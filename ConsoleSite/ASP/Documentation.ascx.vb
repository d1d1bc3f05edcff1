' Builds the control tree for a user control that shows documentation and download links. The tree
' holds a validator, six panels that start hidden, a release-notes link button and a hidden
' read-only text box, joined by literal HTML fragments. FrameworkInitialize calls
' __BuildControlTree, which calls one builder per control in page order and adds each result to
' this control. The literals that open and close table rows must therefore stay interleaved with
' the panels in that order. Each builder for a named control stores it in the field of that name
' before returning. Every builder also passes its control to __PageInspector_SetTraceData, which
' does nothing unless an optional helper type was found by reflection.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class documentation_ascx
    Inherits cntlDocumentation

    ''' <summary>
    ''' Shared flag set to True by the first constructor call and never reset, so it only tells
    ''' whether any instance has been built in this application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once, when the type's shared fields initialise, by looking up a method named
    ''' SetTraceData. It stays Nothing if the helper type cannot be loaded, and every trace call
    ''' then becomes a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    ''' <summary>
    ''' Records the control's virtual path before the framework builds the tree. The framework
    ''' resolves "~" and relative URLs of server controls against this path. The plain href
    ''' attributes inside the literal HTML are resolved by the browser against the page URL instead.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Documentation.ascx"
        ' The check-and-set has no lock, so two first instances built at once may both enter the
        ' block; this is harmless here because the block only sets the flag.
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False tells ASP.NET not to wire Page_Load-style methods of this control
    ''' automatically by name, so any such handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds the single "*" literal that becomes the validator's inline text, shown where the
    ''' validator sits when validation fails. The longer ErrorMessage is the text a validation
    ''' summary would show.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("*")
        ' The argument array pairs the control with Nothing, two fixed numbers and a flag. In this
        ' file the flag is True for plain literals and False for named controls.
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 257, 1, True})
        Return literal
    End Function

    ''' <summary>
    ''' Returns the named public method of the optional helper type, or Nothing when that type is
    ''' unavailable.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helper As MethodInfo
        ' With throwOnError False, a missing assembly or type yields Nothing instead of an
        ' exception, so the page works on servers without the helper installed. The second False
        ' keeps the name match case-sensitive.
        Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod also returns Nothing when no public method has this name, which disables
            ' tracing the same way a missing type does.
            helper = helperType.GetMethod(helperName)
        Else
            helper = Nothing
        End If
        Return helper
    End Function

    ''' <summary>
    ''' Forwards the argument array to the helper when one was found; otherwise it returns without
    ''' doing anything, so builders can call it unconditionally.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The target is Nothing because the helper method is invoked as a shared method. The
            ' parameters array supplies its arguments in order.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Builds the validator named valAdmin with a fixed error message and the "*" literal as its
    ''' content.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlvalAdmin() As CustomValidator
        Dim validator As CustomValidator = New CustomValidator()
        ' The field is assigned before any other property is set, so it refers to the same
        ' instance that is later added to the tree.
        valAdmin = validator
        ' The page's stylesheet-theme skin is applied before ID and ErrorMessage are set, so the
        ' values set below override any the skin supplies.
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "valAdmin"
        validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
        Dim literal As LiteralControl = __BuildControl__control2()
        Dim parser As IParserAccessor = validator
        ' Because the validator derives from Label, parsing a lone LiteralControl into it sets its
        ' Text to "*" rather than adding a child control.
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 122, 158, False})
        Return validator
    End Function

    ''' <summary>
    ''' Opens the centred div, the page heading and the table with its first row. Nothing here
    ''' closes these tags; later literals close them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "    <div align=""center""><h2 style=""font-size: x-large"">Documentation</h2><br />" & vbCrLf &
            "        <table style=""text-align: center"">" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 280, 161, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies one table cell of local PDF guide links. Relative "../Documentation/" paths resolve
    ''' against the page URL, one folder up.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>RoboForm Console Documentation:</h2>" & vbCrLf &
            "                        <p><a href=""../Documentation/RF%20Getting%20Started.pdf"" target=""_blank"">System Tutorial</a></p>" & vbCrLf &
            "                        <p><a href=""../Documentation/User%20Setup%20Guide.pdf"" target=""_blank"">User Setup Guide</a></p>" & vbCrLf &
            "                        <p><a href=""../Documentation/RF%20Advanced%20User%20Guide.pdf"" target=""_blank"">Advanced User Guide</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 504, 551, True})
        Return literal
    End Function

    ''' <summary>
    ''' Wraps the first documentation cell in a panel. A panel renders as a div even inside the
    ''' table row, and renders nothing while hidden.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlRFConsoleDoc() As Panel
        Dim panel As Panel = New Panel()
        pnlRFConsoleDoc = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlRFConsoleDoc"
        ' Every panel in this file starts hidden; its cell appears only if other code sets Visible
        ' to True during the request.
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control4()
        Dim parser As IParserAccessor = panel
        ' For a Panel, the parsed literal is added as a child control, so its HTML renders inside
        ' the panel's element.
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 441, 626, False})
        Return panel
    End Function

    ''' <summary>
    ''' Whitespace literal that separates the two cells of the first row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1067, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies the second documentation cell, whose links point to an external support site.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>GalraTro Console Documentation:</h2>" & vbCrLf &
            "                        <p><a href=""http://enterprise.vendorsupport.example/support/management-console/"" target=""_blank"">System Tutorial</a></p>" & vbCrLf &
            "                        <p><a href=""http://enterprise.vendorsupport.example/support/management-console/user-setup"" target=""_blank"">User Setup Guide</a></p>" & vbCrLf &
            "                        <p><a href=""http://enterprise.vendorsupport.example/support/management-console/advanced"" target=""_blank"">Advanced Options</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1148, 607, True})
        Return literal
    End Function

    ''' <summary>
    ''' Same pattern as the first documentation panel: assign field, apply skin, set ID, hide, add
    ''' cell literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlGSConsoleDoc() As Panel
        Dim panel As Panel = New Panel()
        pnlGSConsoleDoc = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlGSConsoleDoc"
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control6()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1085, 682, False})
        Return panel
    End Function

    ''' <summary>
    ''' Closes the first row, adds a full-width row with a blue notice spanning both columns
    ''' (colspan 2), then opens the downloads row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td colspan=""2"">" & vbCrLf &
            "                    <p style=""color:blue;""><br />The following links are the only compatible installers for this current release of the Valrabex Console</p>" & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1767, 304, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies the first downloads cell. The "*" after "latest release" refers to the footnote
    ''' added later by __BuildControl__control15.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>RoboForm Downloads:</h2>" & vbCrLf &
            "                        <p>Enterprise Installation ( <a href=""http://portalhost.example/Download/RoboForm/7.9.11/RoboForm-Enterprise-Setup.exe"" target=""_blank"">EXE</a> ) " & vbCrLf &
            "                            ( <a href=""http://portalhost.example/Download/RoboForm/7.9.11/RoboForm-Enterprise.msi"" target=""_blank"">MSI</a> ) " & vbCrLf &
            "                            ( <a href=""http://portalhost.example/Download/RoboForm/Mac2.0.1/roboform-mac.dmg"" target=""_blank"">MAC</a> ) (latest release)*</p>" & vbCrLf &
            "                        <p><a href=""http://portalhost.example/download/RoboForm_Deployment.zip"" target=""_blank"">Activation / Deployment Script</a></p>" & vbCrLf &
            "                        <p><a href=""http://portalhost.example/download/RoboForm_Enterprise_ADM.zip"" target=""_blank"">Enterprise ADM file</a></p>" & vbCrLf &
            "                        <p><a href=""http://portalhost.example/download/RoboForm_PolicyEditor.exe"" target=""_blank"">Policy Editor</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2128, 1048, True})
        Return literal
    End Function

    ''' <summary>
    ''' Hidden panel around the first downloads cell, stored in pnlRFLink.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlRFLink() As Panel
        Dim panel As Panel = New Panel()
        pnlRFLink = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlRFLink"
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control8()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 2071, 1117, False})
        Return panel
    End Function

    ''' <summary>
    ''' Whitespace literal between the two download cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3188, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies the second downloads cell, with installer links and an ADM archive but no
    ''' deployment script or policy editor.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>GalraTro Downloads:</h2>" & vbCrLf &
            "                        <p>Enterprise Installation ( <a href=""http://portalhost.example/Download/GalraTro/9.9.47/GalraTro-Setup-Enterprise.exe"" target=""_blank"">EXE</a> ) " & vbCrLf &
            "                            ( <a href=""http://portalhost.example/Download/GalraTro/9.9.47/GalraTro-Setup.msi"" target=""_blank"">MSI</a> ) " & vbCrLf &
            "                            ( <a href=""http://portalhost.example/Download/GalraTro/Mac5.3.7/galratro-mac.dmg"" target=""_blank"">MAC</a> ) (latest release)*</p>" & vbCrLf &
            "                        <p><a href=""http://portalhost.example/download/GalraTro_Enterprise_ADM.zip"" target=""_blank"">Enterprise ADM file</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3263, 762, True})
        Return literal
    End Function

    ''' <summary>
    ''' Hidden panel around the second downloads cell, stored in pnlGSLink.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlGSLink() As Panel
        Dim panel As Panel = New Panel()
        pnlGSLink = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlGSLink"
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control10()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 3206, 831, False})
        Return panel
    End Function

    ''' <summary>
    ''' Closes the downloads row, inserts a spacer row spanning both columns, and opens the row for
    ''' the extra documentation cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td colspan=""2"">" & vbCrLf &
            "                    <p style=""color:blue;""><br /></p>" & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4037, 204, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies the first extra-documentation cell, linking to a manual and wiki pages.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>Additional RoboForm Documentation:</h2>" & vbCrLf &
            "                        <p><a href=""http://www.vendorhelp.example/support/manual"" target=""_blank"">Enterprise User Manual</a></p>" & vbCrLf &
            "                        <p><a href=""http://wiki.portalhost.example/wiki/10/policies"" target=""_blank"">Policies - Best Practices</a></p>" & vbCrLf &
            "                        <p><a href=""http://wiki.portalhost.example/wiki/6/master-password-recovery"" target=""_blank"">Master Password Recovery</a></p>" & vbCrLf &
            "                        <p><a href=""http://wiki.portalhost.example/wiki/12/dual-master-password"" target=""_blank"">Dual Master Password</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4297, 720, True})
        Return literal
    End Function

    ''' <summary>
    ''' Hidden panel around the first extra-documentation cell, stored in pnlRFDoc.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlRFDoc() As Panel
        Dim panel As Panel = New Panel()
        pnlRFDoc = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlRFDoc"
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control12()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 4241, 788, False})
        Return panel
    End Function

    ''' <summary>
    ''' Whitespace literal between the two extra-documentation cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5029, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Supplies the second extra-documentation cell with two manual links.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "                    <td>" & vbCrLf &
            "                        <h2>Additional GalraTro Documentation:</h2>" & vbCrLf &
            "                        <p><a href=""http://enterprise.vendorsupport.example/support/manual"" target=""_blank"">Manual</a></p>" & vbCrLf &
            "                        <p><a href=""http://enterprise.vendorsupport.example/support/galratro-connect"" target=""_blank"">Connect / Server Manual</a></p>" & vbCrLf &
            "                        <p>&nbsp;</p>" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5103, 436, True})
        Return literal
    End Function

    ''' <summary>
    ''' Hidden panel around the second extra-documentation cell, stored in pnlGSDoc.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlGSDoc() As Panel
        Dim panel As Panel = New Panel()
        pnlGSDoc = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "pnlGSDoc"
        panel.Visible = False
        Dim literal As LiteralControl = __BuildControl__control14()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 5047, 504, False})
        Return panel
    End Function

    ''' <summary>
    ''' Closes the last row and the table, then adds always-visible sections for tool and installer
    ''' downloads and the footnote for the "*" markers. The outer div stays open until
    ''' __BuildControl__control18.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "            </tr>" & vbCrLf &
            "        </table>" & vbCrLf &
            "        <h2>Enterprise Downloads:</h2>" & vbCrLf &
            "        <p><a href=""http://portalhost.example/download/AdminTool.zip"" target=""_blank"">Valrabex Admin Tool</a> (BETA)</p>" & vbCrLf &
            "        <p>&nbsp;</p>" & vbCrLf &
            "        <h2>Management Console Installation:</h2>" & vbCrLf &
            "        <p><a href=""http://enterprise.vendorsupport.example/support/management-console/prerequisites"" target=""_blank"">Prerequirement Guide</a></p>" & vbCrLf &
            "        <p><a href=""http://portalhost.example/download/ConsoleBuild.zip"" target=""_blank"">Installer</a></p>" & vbCrLf &
            "        <p>&nbsp;</p>" & vbCrLf &
            "        <p>&nbsp;</p>" & vbCrLf &
            "        <p>* Please contact Valrabex for organization specific pre-activated MSI links</p>" & vbCrLf &
            "        <p>&nbsp;</p>" & vbCrLf &
            "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5551, 683, True})
        Return literal
    End Function

    ''' <summary>
    ''' Text literal that becomes the link button's caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("View Latest Release Notes")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6286, 25, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the link button that sits between the footnote and the release-notes box. No click
    ''' handler is attached here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReleaseNotes() As LinkButton
        Dim button As LinkButton = New LinkButton()
        btnReleaseNotes = button
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "btnReleaseNotes"
        Dim literal As LiteralControl = __BuildControl__control16()
        Dim parser As IParserAccessor = button
        ' LinkButton treats a lone parsed literal as its Text, so the caption renders inside the
        ' anchor.
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 6234, 94, False})
        Return button
    End Function

    ''' <summary>
    ''' Line break that puts the release-notes box below the link button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("<br />" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6328, 16, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the release-notes box: full width, 500 pixels tall, multi-line and read-only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtReleaseNotes() As TextBox
        Dim textBox As TextBox = New TextBox()
        txtReleaseNotes = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "txtReleaseNotes"
        ' Width is a percentage of the containing element, here the centred div, while Height is
        ' fixed in pixels.
        textBox.Width = New Unit(100.0R, UnitType.Percentage)
        textBox.Height = New Unit(500.0R, UnitType.Pixel)
        textBox.TextMode = TextBoxMode.MultiLine
        ' ReadOnly renders the readonly attribute. ASP.NET also ignores posted values for a
        ' read-only TextBox, so Text keeps whatever server code assigns.
        textBox.ReadOnly = True
        ' Starts hidden, so no textarea is emitted until other code makes it visible.
        textBox.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 6344, 132, False})
        Return textBox
    End Function

    ''' <summary>
    ''' Closes the div opened by __BuildControl__control3, balancing the markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6476, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Adds every top-level control to __ctrl in the order the HTML must appear. For example,
    ''' literal3 opens the table and first row, then the first documentation panel fills one cell,
    ''' and literal7 closes that row. Reordering these calls would misplace cells or unbalance the
    ''' tags.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As documentation_ascx)
        Dim validator As CustomValidator = __BuildControlvalAdmin()
        Dim parser As IParserAccessor = __ctrl
        ' AddParsedSubObject on this control appends to its Controls collection, so the validator
        ' becomes its first child.
        parser.AddParsedSubObject(validator)
        Dim literal3 As LiteralControl = __BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        Dim rfConsoleDocPanel As Panel = __BuildControlpnlRFConsoleDoc()
        ' Only named controls and literals are added at this level. Each literal is a sibling of
        ' the panels, not a child of them.
        parser.AddParsedSubObject(rfConsoleDocPanel)
        Dim literal5 As LiteralControl = __BuildControl__control5()
        parser.AddParsedSubObject(literal5)
        Dim gsConsoleDocPanel As Panel = __BuildControlpnlGSConsoleDoc()
        parser.AddParsedSubObject(gsConsoleDocPanel)
        Dim literal7 As LiteralControl = __BuildControl__control7()
        parser.AddParsedSubObject(literal7)
        Dim rfLinkPanel As Panel = __BuildControlpnlRFLink()
        parser.AddParsedSubObject(rfLinkPanel)
        Dim literal9 As LiteralControl = __BuildControl__control9()
        parser.AddParsedSubObject(literal9)
        Dim gsLinkPanel As Panel = __BuildControlpnlGSLink()
        parser.AddParsedSubObject(gsLinkPanel)
        Dim literal11 As LiteralControl = __BuildControl__control11()
        parser.AddParsedSubObject(literal11)
        Dim rfDocPanel As Panel = __BuildControlpnlRFDoc()
        parser.AddParsedSubObject(rfDocPanel)
        Dim literal13 As LiteralControl = __BuildControl__control13()
        parser.AddParsedSubObject(literal13)
        Dim gsDocPanel As Panel = __BuildControlpnlGSDoc()
        parser.AddParsedSubObject(gsDocPanel)
        ' Added unconditionally, so the download and footnote sections render even when all six
        ' panels are hidden.
        Dim literal15 As LiteralControl = __BuildControl__control15()
        parser.AddParsedSubObject(literal15)
        Dim releaseNotesButton As LinkButton = __BuildControlbtnReleaseNotes()
        ' The button is added before the text box, so it renders above the release-notes area.
        parser.AddParsedSubObject(releaseNotesButton)
        Dim literal17 As LiteralControl = __BuildControl__control17()
        parser.AddParsedSubObject(literal17)
        Dim releaseNotesText As TextBox = __BuildControltxtReleaseNotes()
        ' The text box follows the line-break literal, so it starts on its own line below the
        ' button.
        parser.AddParsedSubObject(releaseNotesText)
        Dim literal18 As LiteralControl = __BuildControl__control18()
        ' Last child added; it closes the outer div, so nothing may be added after it inside that
        ' div.
        parser.AddParsedSubObject(literal18)
    End Sub

    ''' <summary>
    ''' The framework calls this early in the control's life, before Init, so the fields assigned by
    ''' the builders are set before any lifecycle handler runs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Runs after the base call, so the tree is built on a fully initialised base control.
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
