' Builds the server control tree for a page with a login strip, a product description with a
' sign-up table, and a footer. FrameworkInitialize calls __BuildControlTree, which calls one
' builder per control and appends each result to its parent through
' IParserAccessor.AddParsedSubObject. Call order therefore equals the order of the rendered HTML.
' Builders for named controls also store the new instance in the inherited field of the same name,
' so galratro code sees the same objects that render. Each builder passes its control to an
' optional trace helper, which is looked up once by reflection and skipped when it is not found.
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class built over the galratro base class. Fields such as Head1, txtEmailLogin and
    ''' btnRegister are assigned here but not declared here, so they are inherited members of
    ''' galratro.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class galratro_aspx
        Inherits Global.galratro

        ''' <summary>
        ''' Shared across all instances. It is set only after __fileDependencies has been filled, so
        ''' later constructors skip the wrapping work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the markup and code-behind paths. It is typed Object because
        ''' it is only handed back, unchanged, to AddWrappedFileDependencies in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the class is first touched. It stays Nothing when the helper type
        ''' cannot be loaded, and then every __PageInspector_SetTraceData call does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode>
        Public Sub New()
            ' Set on every instance before anything else. The page's folder is derived from this
            ' path, and relative URLs such as images/gs-logo.gif and the stylesheet hrefs are
            ' resolved against that folder.
            Me.AppRelativeVirtualPath = "~/galratro.aspx"
            If Not __initialized Then
                ' String(1) has upper bound 1, so the array has exactly two slots: one for the
                ' markup path and one for the code-behind path.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/galratro.aspx"
                dependencies(1) = "~/galratro.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds. 30,000,000 seconds is about 347 days (30,000,000 /
            ' 86,400), so requests to this page are in practice not cut off by the execution
            ' timeout.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means the framework does not bind handlers such as Page_Load by name.
        ''' Any event handling in galratro must be attached with Handles or AddHandler to run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As LiteralControl
            ' This is the first child of the page, placed before the head control. The html
            ' element it opens stays open until __BuildControl__control38 writes the closing tag.
            Dim literal As New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Strict//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""en"">" & vbCrLf)
            ' The array holds the control, Nothing, two numbers, and a flag. The helper receives
            ' the numbers as given. In this class the flag is True for every LiteralControl and
            ' False for every other control.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 97, 172, True})
            Return literal
        End Function

        ''' <summary>
        ''' Type.GetType with throwOnError False returns Nothing instead of throwing when the
        ''' assembly or type is missing. Nothing is passed back so that callers can treat absence as
        ''' "tracing off".
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' Returns Nothing when no public method has that name, which also disables
                ' tracing.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Called by every builder in this class. The check against the shared MethodInfo makes
        ''' each trace a no-op when the helper is unavailable.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The Nothing target invokes the helper as a shared method. The elements of the
                ' parameters array become its arguments, so their number and order must match the
                ' helper's signature.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim meta As New HtmlMeta()
            ' Written through IAttributeAccessor into the raw attribute collection, so the
            ' attribute name and value render exactly as given.
            CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            meta.Content = "IE=edge"
            Me.__PageInspector_SetTraceData(New Object() {meta, Nothing, 307, 55, False})
            Return meta
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As LiteralControl
            ' Text content for the title element. __BuildControl__control4 wraps it.
            Dim literal As New LiteralControl("Valrabex Management Console")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 375, 24, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim title As New HtmlTitle()
            ' The literal is built before the title and then added as the title's only child, so
            ' its text renders between the title tags.
            Dim literal As LiteralControl = __BuildControl__control5()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 368, 39, False})
            Return title
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As HtmlLink
            ' Each stylesheet link has its own builder. The href is resolved relative to the page
            ' when rendered, so paths such as stylesheets/... follow the page's folder.
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/jquery-ui-1.10.4.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 413, 88, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/commandBuilder.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 507, 79, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/main.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 592, 69, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/file-import.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 667, 76, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/tabs.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 749, 69, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As HtmlLink
            Dim link As New HtmlLink()
            ' This href has no scheme, so the browser uses the scheme of the current page (http or
            ' https) when fetching the icon font stylesheet from the CDN.
            link.Href = "//maxcdn.bootstrapcdn.com/font-awesome/4.2.0/css/font-awesome.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 824, 101, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As LiteralControl
            ' The script tags are plain literal text, not server controls, so their src values are
            ' sent unchanged. jquery.min.js must stay before jquery-ui.min.js because jQuery UI
            ' needs jQuery to be loaded first.
            Dim literal As New LiteralControl(vbCrLf & "    <script type='text/javascript' src='js/jquery.min.js'></script>  " & vbCrLf & "    <script type='text/javascript' src='js/jquery-ui.min.js'></script>    " & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 925, 153, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As HtmlMeta
            ' Produces the same X-UA-Compatible tag as __BuildControl__control3. Because it is
            ' added later in the head, the tag renders a second time, after the scripts.
            Dim meta As New HtmlMeta()
            CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            meta.Content = "IE=edge"
            Me.__PageInspector_SetTraceData(New Object() {meta, Nothing, 1078, 55, False})
            Return meta
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control14() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "stylesheets/reset.css"
            ' HTML treats rel values without regard to case, so "Stylesheet" here acts the same as
            ' "stylesheet" in the other links.
            CType(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 1139, 70, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control15() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "stylesheets/style.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 1215, 70, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control16() As HtmlLink
            Dim link As New HtmlLink()
            ' A favicon link. It has no type attribute, unlike the stylesheet links.
            CType(link, IAttributeAccessor).SetAttribute("rel", "Shortcut Icon")
            link.Href = "images/JALVIRIOLogo.ico"
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 1291, 54, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlHead1() As HtmlHead
            ' The tag name passed in is "head". The control is stored in Head1 before any children
            ' are attached, so the base class sees the fully built header.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            ' Children are added in rendered order: meta, title, six stylesheets, scripts, a
            ' second meta, reset.css, style.css, icon. At equal specificity a later stylesheet
            ' wins, so rules in reset.css and style.css override those in the earlier sheets.
            Dim firstMeta As HtmlMeta = __BuildControl__control3()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(firstMeta)
            Dim title As HtmlTitle = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            Dim jqueryUiLink As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(jqueryUiLink)
            Dim commandBuilderLink As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(commandBuilderLink)
            Dim mainLink As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(mainLink)
            Dim fileImportLink As HtmlLink = __BuildControl__control9()
            parser.AddParsedSubObject(fileImportLink)
            Dim tabsLink As HtmlLink = __BuildControl__control10()
            parser.AddParsedSubObject(tabsLink)
            Dim fontAwesomeLink As HtmlLink = __BuildControl__control11()
            parser.AddParsedSubObject(fontAwesomeLink)
            Dim scripts As LiteralControl = __BuildControl__control12()
            parser.AddParsedSubObject(scripts)
            Dim secondMeta As HtmlMeta = __BuildControl__control13()
            parser.AddParsedSubObject(secondMeta)
            Dim resetLink As HtmlLink = __BuildControl__control14()
            parser.AddParsedSubObject(resetLink)
            Dim styleLink As HtmlLink = __BuildControl__control15()
            parser.AddParsedSubObject(styleLink)
            Dim iconLink As HtmlLink = __BuildControl__control16()
            parser.AddParsedSubObject(iconLink)
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 269, 2406, False})
            Return head
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control17() As LiteralControl
            ' The body element is plain text rather than a server control. The form's whole output
            ' sits between this literal and the one from __BuildControl__control38.
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2675, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control18() As LiteralControl
            ' The logo anchor has an empty href, which points back at the current page. The anchor
            ' is closed by the next literal, after imgLogo.
            Dim literal As New LiteralControl(vbCrLf & "    <div id=""header"" class=""container"">" & vbCrLf & "        <a id=""logo"" href="""">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2725, 72, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlimgLogo() As System.Web.UI.WebControls.Image
            Dim logo As New System.Web.UI.WebControls.Image()
            ' The inherited field is set first, then ApplyStyleSheetSkin runs before the explicit
            ' properties. Any style-sheet-theme skin is applied first, and the values set here
            ' then override it.
            imgLogo = logo
            logo.ApplyStyleSheetSkin(Me)
            logo.ID = "imgLogo"
            logo.ImageUrl = "images/gs-logo.gif"
            logo.AlternateText = "Valrabex Management Console"
            Me.__PageInspector_SetTraceData(New Object() {logo, Nothing, 2797, 112, False})
            Return logo
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control19() As LiteralControl
            ' This literal is deliberately left open at the end: the HTML stops inside the cell
            ' where txtEmailLogin renders. Builders that follow must keep this order or the table
            ' nesting breaks.
            Dim literal As New LiteralControl("</a>" & vbCrLf & "        <div align=""right"">" & vbCrLf & "            <table>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""right"">" & vbCrLf & "                        <table>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""right"">" & vbCrLf & "                                    Email: " & vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""left"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2909, 408, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtEmailLogin() As TextBox
            Dim textBox As New TextBox()
            txtEmailLogin = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtEmailLogin"
            ' Renders as a width of 300px. The register email and company boxes use the same
            ' width; the registration password boxes use 200.
            Dim width As New Unit(300.0, UnitType.Pixel)
            textBox.Width = width
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 3317, 63, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control20() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3380, 38, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control21() As LiteralControl
            ' This literal becomes the validator's child content. The validator shows "*" inline,
            ' while valSummary lists the longer ErrorMessage.
            Dim literal As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3553, 1, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlvalLogin() As CustomValidator
            ' No ControlToValidate or ValidationGroup is set. The validator takes part in
            ' validation for the default group, which both buttons also use.
            Dim validator As New CustomValidator()
            valLogin = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valLogin"
            ' This is the text valSummary shows when this validator's IsValid is False.
            ' valRegister uses the same text.
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim literal As LiteralControl = __BuildControl__control21()
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 3418, 158, False})
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control22() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""right"">" & vbCrLf & "                                    Password: " & vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""left"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3576, 336, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtPasswordLogin() As TextBox
            Dim textBox As New TextBox()
            txtPasswordLogin = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPasswordLogin"
            ' A password-mode TextBox renders an input of type password and does not write its
            ' Text back into the page after a postback. The user must retype it each time.
            textBox.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 3912, 72, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control23() As LiteralControl
            ' Closes the credential rows, adds an empty centered row, and opens the side cell
            ' where btnLogin renders.
            Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td colspan=""2"" align=""center"">" & vbCrLf & "                                " & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"" style=""vertical-align:middle;"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3984, 438, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnLogin() As Button
            ' With default submit behavior, the button posts the whole form. That includes the
            ' registration fields and triggers validation for the default group, so both custom
            ' validators are checked.
            Dim button As New Button()
            btnLogin = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnLogin"
            button.CssClass = "details_button"
            button.Text = "LogIn"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 4422, 82, False})
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control24() As LiteralControl
            ' Closes the login tables and the header div, writes an empty bar div, and opens the
            ' main container where the summary and info label render.
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""bar"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""main"" class=""container"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4504, 181, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlvalSummary() As ValidationSummary
            ' Left at its defaults, the summary collects the ErrorMessage of every failed
            ' validator in the default group. Here that covers both valLogin and valRegister.
            Dim summary As New ValidationSummary()
            valSummary = summary
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "valSummary"
            Me.__PageInspector_SetTraceData(New Object() {summary, Nothing, 4685, 56, False})
            Return summary
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control25() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4741, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblInfo() As Label
            ' The empty text renders an empty span. The blue color applies once the base class
            ' assigns text to lblInfo.
            Dim label As New Label()
            lblInfo = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblInfo"
            label.Text = ""
            label.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4751, 66, False})
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control26() As LiteralControl
            ' Static product description and the start of the sign-up table. It ends inside the
            ' cell for txtCompanyRegister, so the next builder must be that text box.
            Dim literal As New LiteralControl(vbCrLf & "        <section class=""section2"" id=""KeyProducts"" >" & vbCrLf & "            <div class=""row"">" & vbCrLf & vbTab & "            <div class=""row text-center"">" & vbCrLf & vbTab & vbTab & "            <div class=""col-md-12"">" & vbCrLf & vbTab & vbTab & vbTab & "            <h2 style=""text-align:center; padding-top:10px; padding-bottom:10px; font-size:40px;"">GalraTro Enterprise Management Console</h2>" & vbCrLf & "                        <p style=""text-align:center; padding-top:10px; padding-bottom:20px; width:70%; margin-left:auto; margin-right:auto; color:#727272;"">GalraTro Enterprise Management Console is a value add product that allows central management and reporting of file synchronization / backup / publishing activities of GalraTro Workstations and Servers through web interface. Distribute and run backups silently on User machines removing the need for User product training. Multiple authentication methods, including full integration with Active Directory, to allow for a zero user interaction deployment.</p>" & vbCrLf & "                        <p style=""text-align:center; padding-bottom:20px;"">Please Sign Up Below For Your Free 30 Day Trial.</p>" & vbCrLf & vbTab & vbTab & "            </div>" & vbCrLf & vbTab & "            </div>" & vbCrLf & "                <div align=""center"">" & vbCrLf & "                    <table style=""width:500px; margin-bottom:5em;"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                Company Name: " & vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""left"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4817, 1450, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtCompanyRegister() As TextBox
            Dim textBox As New TextBox()
            txtCompanyRegister = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtCompanyRegister"
            Dim width As New Unit(300.0, UnitType.Pixel)
            textBox.Width = width
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 6267, 68, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control27() As LiteralControl
            ' Closes the company row and opens the email row. This literal and the three after it
            ' each end inside the cell for the next input.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                Email: " & vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""left"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6335, 301, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtEmailRegister() As TextBox
            Dim textBox As New TextBox()
            txtEmailRegister = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtEmailRegister"
            Dim width As New Unit(300.0, UnitType.Pixel)
            textBox.Width = width
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 6636, 66, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control28() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                Password: " & vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""left"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6702, 304, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtPasswordRegister() As TextBox
            Dim textBox As New TextBox()
            txtPasswordRegister = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPasswordRegister"
            ' Uses a 200-pixel width here, narrower than the 300 pixels of the email and company
            ' boxes.
            Dim width As New Unit(200.0, UnitType.Pixel)
            textBox.Width = width
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 7006, 69, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control29() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                Confirm Password: " & vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""left"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7075, 312, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtPasswordConfirmRegister() As TextBox
            Dim textBox As New TextBox()
            txtPasswordConfirmRegister = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPasswordConfirmRegister"
            Dim width As New Unit(200.0, UnitType.Pixel)
            textBox.Width = width
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 7387, 76, False})
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control30() As LiteralControl
            ' Opens a single centered cell spanning both columns. It holds btnRegister, a spacer,
            ' and valRegister, so the "*" appears beside the button.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"" align=""center"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7463, 191, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnRegister() As Button
            Dim button As New Button()
            btnRegister = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnRegister"
            button.CssClass = "details_button"
            button.Text = "Register"
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 7654, 88, False})
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control31() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7742, 34, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control32() As LiteralControl
            Dim literal As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7914, 1, True})
            Return literal
        End Function

        ''' <summary>
        ''' Built the same way as valLogin. Its inline content is "*" from
        ''' __BuildControl__control32, and it shares the default validation group and error text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlvalRegister() As CustomValidator
            Dim validator As New CustomValidator()
            valRegister = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "valRegister"
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim literal As LiteralControl = __BuildControl__control32()
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 7776, 161, False})
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control33() As LiteralControl
            ' Closes the sign-up table and its centered div. The section and main container are
            ' closed by __BuildControl__control34.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7937, 122, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control34() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbTab & vbTab & "    </div>" & vbCrLf & "        </section>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""footer"" class=""container clear"">" & vbCrLf & "        <p>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9165, 120, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblCopyright() As Label
            Dim label As New Label()
            lblCopyright = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblCopyright"
            ' The text is the control's own ID until something assigns another value. Whatever
            ' assigns it must do so before the page renders.
            label.Text = "lblCopyright"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9285, 76, False})
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control35() As LiteralControl
            Dim literal As New LiteralControl("&nbsp;<a href=""http://www.valrabex.com/"" target=""_blank"">Valrabex Systems</a> |")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9361, 73, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control36() As LiteralControl
            Dim literal As New LiteralControl(" <a href=""http://enterprise.galratro.com/support/"" target=""_blank"">GalraTro Support</a> | ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9523, 90, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblVersion() As Label
            Dim label As New Label()
            lblVersion = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblVersion"
            ' Like lblCopyright, the text defaults to the ID until it is assigned.
            label.Text = "lblVersion"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9613, 72, False})
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control37() As LiteralControl
            ' Closes the first footer paragraph, adds a second paragraph of fixed links, and
            ' closes the footer div. The form's own closing tag follows.
            Dim literal As New LiteralControl(vbCrLf & "        </p>" & vbCrLf & "        <p>Enterprise Solutions: <a href=""http://enterprise.roboform.com/"" target=""_blank"">Single Sign-On</a> | <a href=""http://enterprise.galratro.com/"" target=""_blank"">Network File Synchronization</a> | <a href=""http://www.siberenterprisegroup.com/cobol/"" target=""_blank"">Cobol File Conversion</a></p>" & vbCrLf & vbTab & "</div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9685, 334, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlfrmMaster() As HtmlForm
            ' TextBox and Button controls check that they render inside a server form and throw
            ' otherwise. That is why every input on the page is a child of this one form.
            Dim form As New HtmlForm()
            frmMaster = form
            form.ID = "frmMaster"
            ' Each literal holds half-open tags that the next control fills, so these append calls
            ' must stay in this exact order. Moving or dropping one pair shifts inputs into the
            ' wrong cells or leaves elements unclosed.
            Dim headerStart As LiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(headerStart)
            Dim logo As System.Web.UI.WebControls.Image = __BuildControlimgLogo()
            parser.AddParsedSubObject(logo)
            Dim loginTableStart As LiteralControl = __BuildControl__control19()
            parser.AddParsedSubObject(loginTableStart)
            Dim emailLogin As TextBox = __BuildControltxtEmailLogin()
            parser.AddParsedSubObject(emailLogin)
            Dim emailLoginSpacer As LiteralControl = __BuildControl__control20()
            parser.AddParsedSubObject(emailLoginSpacer)
            Dim loginValidator As CustomValidator = __BuildControlvalLogin()
            parser.AddParsedSubObject(loginValidator)
            Dim passwordLoginRow As LiteralControl = __BuildControl__control22()
            parser.AddParsedSubObject(passwordLoginRow)
            Dim passwordLogin As TextBox = __BuildControltxtPasswordLogin()
            parser.AddParsedSubObject(passwordLogin)
            Dim loginButtonCell As LiteralControl = __BuildControl__control23()
            parser.AddParsedSubObject(loginButtonCell)
            Dim loginButton As Button = __BuildControlbtnLogin()
            parser.AddParsedSubObject(loginButton)
            Dim mainStart As LiteralControl = __BuildControl__control24()
            parser.AddParsedSubObject(mainStart)
            Dim summary As ValidationSummary = __BuildControlvalSummary()
            parser.AddParsedSubObject(summary)
            Dim summarySpacer As LiteralControl = __BuildControl__control25()
            parser.AddParsedSubObject(summarySpacer)
            Dim info As Label = __BuildControllblInfo()
            parser.AddParsedSubObject(info)
            Dim productSection As LiteralControl = __BuildControl__control26()
            parser.AddParsedSubObject(productSection)
            Dim companyRegister As TextBox = __BuildControltxtCompanyRegister()
            parser.AddParsedSubObject(companyRegister)
            Dim emailRegisterRow As LiteralControl = __BuildControl__control27()
            parser.AddParsedSubObject(emailRegisterRow)
            Dim emailRegister As TextBox = __BuildControltxtEmailRegister()
            parser.AddParsedSubObject(emailRegister)
            Dim passwordRegisterRow As LiteralControl = __BuildControl__control28()
            parser.AddParsedSubObject(passwordRegisterRow)
            Dim passwordRegister As TextBox = __BuildControltxtPasswordRegister()
            parser.AddParsedSubObject(passwordRegister)
            Dim confirmRegisterRow As LiteralControl = __BuildControl__control29()
            parser.AddParsedSubObject(confirmRegisterRow)
            Dim passwordConfirmRegister As TextBox = __BuildControltxtPasswordConfirmRegister()
            parser.AddParsedSubObject(passwordConfirmRegister)
            Dim registerButtonRow As LiteralControl = __BuildControl__control30()
            parser.AddParsedSubObject(registerButtonRow)
            Dim registerButton As Button = __BuildControlbtnRegister()
            parser.AddParsedSubObject(registerButton)
            Dim registerSpacer As LiteralControl = __BuildControl__control31()
            parser.AddParsedSubObject(registerSpacer)
            Dim registerValidator As CustomValidator = __BuildControlvalRegister()
            parser.AddParsedSubObject(registerValidator)
            Dim registerTableEnd As LiteralControl = __BuildControl__control33()
            parser.AddParsedSubObject(registerTableEnd)
            Dim footerStart As LiteralControl = __BuildControl__control34()
            parser.AddParsedSubObject(footerStart)
            Dim copyright As Label = __BuildControllblCopyright()
            parser.AddParsedSubObject(copyright)
            Dim companyLink As LiteralControl = __BuildControl__control35()
            parser.AddParsedSubObject(companyLink)
            Dim supportLink As LiteralControl = __BuildControl__control36()
            parser.AddParsedSubObject(supportLink)
            Dim version As Label = __BuildControllblVersion()
            parser.AddParsedSubObject(version)
            Dim footerEnd As LiteralControl = __BuildControl__control37()
            parser.AddParsedSubObject(footerEnd)
            ' Traced after all its children have been added, so the form passed to the helper is
            ' already fully populated.
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 2689, 7337, False})
            Return form
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control38() As LiteralControl
            ' Closes the body opened by __BuildControl__control17 and the html element opened by
            ' __BuildControl__control2.
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10026, 20, True})
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As galratro_aspx)
            ' Runs before any control is created, so a culture set by an InitializeCulture
            ' override in galratro is already in effect while the tree is built.
            InitializeCulture()
            Dim docType As LiteralControl = __BuildControl__control2()
            ' The page itself is the root. Its five children are the doctype literal, the head,
            ' the body-opening literal, the form, and the closing literal.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(docType)
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            Dim bodyStart As LiteralControl = __BuildControl__control17()
            parser.AddParsedSubObject(bodyStart)
            Dim form As HtmlForm = __BuildControlfrmMaster()
            parser.AddParsedSubObject(form)
            Dim bodyEnd As LiteralControl = __BuildControl__control38()
            parser.AddParsedSubObject(bodyEnd)
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Adds the two wrapped paths to the response's file dependencies, so a cached copy of
            ' the response is dropped when either file changes.
            AddWrappedFileDependencies(__fileDependencies)
            ' Marks the form, query string, and cookie collections for validation. Reading a value
            ' that looks like markup then throws an HttpRequestValidationException instead of
            ' returning the value.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The framework uses this fixed value to check that posted view state belongs to this
            ' page type. It must not change between requests.
            Return -1248625903
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Only delegates to the base class. The whole page life cycle, including
            ' FrameworkInitialize above, runs inside this call.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
