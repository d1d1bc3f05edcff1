' Builds the whole control tree of a master page in code: a fixed XHTML shell, a server head with
' meta tags, stylesheets and scripts, and a server form that holds the header, session controls,
' two navigation menus, a validation area, a main content slot and a footer. FrameworkInitialize
' calls BuildControlTree, which calls the head and form builders; each of those calls one small
' Build function per child and adds the result with AddParsedSubObject, so the order of those
' calls is the render order. Each named server control is also stored in an inherited field of the
' same name, so other code can reach it later. The two ContentPlaceHolders take their content from
' ContentTemplates, which the content page supplies, and instantiate it in place. The Template_
' properties share their backing fields with that step.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The fields assigned by the builders below (cphHead, Head1, imgLogo, mnuNav and the rest) are
    ''' not declared in this class, so they come from the base class.
    ''' </summary>
    Public Class segconsole_master
        Inherits JALVIRIOConsole

        ' Handlers are wired by Handles clauses, so Page_Load must not be bound a second time.
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' BuildCphHead and BuildCphMain overwrite these fields from ContentTemplates whenever it
        ''' is not Nothing, so a value set through a property survives only when ContentTemplates is
        ''' Nothing.
        ''' </summary>
        Private _templateCphHead As ITemplate
        Private _templateCphMain As ITemplate

        Public Sub New()
            ' Server controls resolve relative URLs against the folder of this path, which is the
            ' application root, and not against the folder of the page being requested.
            Me.AppRelativeVirtualPath = "~/JALVIRIOConsole.master"
            ' The IDs are registered in lowercase. Content controls on a content page are matched
            ' against this list, so an ID left out of it cannot be filled.
            ContentPlaceHolders.Add("cphhead")
            ContentPlaceHolders.Add("cphmain")
        End Sub

        ''' <summary>
        ''' With a single instance, controls inside the template are created once and can be exposed
        ''' as fields of the page. MasterPage is the container type used for binding expressions
        ''' inside the template.
        ''' </summary>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        <TemplateContainer(GetType(MasterPage))>
        Public Overridable Property Template_cphHead As ITemplate
            Get
                Return _templateCphHead
            End Get
            Set(value As ITemplate)
                _templateCphHead = value
            End Set
        End Property

        <TemplateInstanceAttribute(TemplateInstance.Single)>
        <TemplateContainer(GetType(MasterPage))>
        Public Overridable Property Template_cphMain As ITemplate
            Get
                Return _templateCphMain
            End Get
            Set(value As ITemplate)
                _templateCphMain = value
            End Set
        End Property

        Private Function BuildDoctypeLiteral() As LiteralControl
            ' Written verbatim and never parsed, so the html element it opens has to be closed by
            ' the text in BuildHtmlCloseLiteral.
            Return New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Strict//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""en"">" & vbCrLf)
        End Function

        Private Function BuildCompatibilityMeta() As HtmlMeta
            Dim meta As New HtmlMeta()
            ' Setting the attribute through IAttributeAccessor makes it render under the exact
            ' name http-equiv.
            DirectCast(meta, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            meta.Content = "IE=edge"
            Return meta
        End Function

        Private Function BuildTitleText() As LiteralControl
            Return New LiteralControl("Valrabex Management Console")
        End Function

        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim text As LiteralControl = BuildTitleText()
            DirectCast(title, IParserAccessor).AddParsedSubObject(text)
            Return title
        End Function

        Private Function BuildJQueryUiStylesheet() As HtmlLink
            ' HtmlLink resolves this relative href against the master's folder. For a page at
            ' ~/Admin/Admin.aspx it therefore renders as ../stylesheets/jquery-ui…css, which still
            ' reaches the root stylesheets folder.
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/jquery-ui-1.10.4.custom.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildCommandBuilderStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/commandBuilder.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildMainStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/main.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildFileImportStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/file-import.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildTabsStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "stylesheets/tabs.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildFontAwesomeStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            ' The href is scheme-relative, so the browser uses the page's own scheme; a page
            ' served over HTTPS loads the sheet over HTTPS. Unlike the local sheets, this link
            ' sets no type attribute.
            link.Href = "//maxcdn.bootstrapcdn.com/font-awesome/4.2.0/css/font-awesome.min.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildScriptsLiteral() As LiteralControl
            ' Literal text is not URL-rewritten, so the browser resolves these ../js paths against
            ' the request URL. From /app/Admin/Admin.aspx they reach /app/js/. jQuery UI depends
            ' on jQuery, so the jQuery script must stay first.
            Return New LiteralControl(vbCrLf & "    <script type='text/javascript' src='../js/jquery.min.js'></script>  " & vbCrLf & "    <script type='text/javascript' src='../js/jquery-ui.min.js'></script>    " & vbCrLf & "    ")
        End Function

        Private Function BuildSecondCompatibilityMeta() As HtmlMeta
            ' Same attribute and content as BuildCompatibilityMeta. BuildHead1 adds both to the
            ' head.
            Dim meta As New HtmlMeta()
            DirectCast(meta, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            meta.Content = "IE=edge"
            Return meta
        End Function

        Private Function BuildResetStylesheet() As HtmlLink
            ' reset.css is linked after main.css, tabs.css and the other sheets. Where selectors
            ' are equally specific the later sheet wins, so moving this link changes which rules
            ' apply.
            Dim link As New HtmlLink()
            link.Href = "stylesheets/reset.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildStyleStylesheet() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "stylesheets/style.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildShortcutIcon() As HtmlLink
            Dim link As New HtmlLink()
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "Shortcut Icon")
            link.Href = "images/JALVIRIOLogo.ico"
            Return link
        End Function

        Private Function BuildCphHead() As ContentPlaceHolder
            ' Runs during FrameworkInitialize, so ContentTemplates must already be populated by
            ' then. If ContentTemplates has no cphHead entry, the lookup gives Nothing and the
            ' placeholder stays empty.
            Dim placeHolder As New ContentPlaceHolder()
            cphHead = placeHolder
            placeHolder.ID = "cphHead"
            If ContentTemplates IsNot Nothing Then
                _templateCphHead = DirectCast(ContentTemplates("cphHead"), ITemplate)
            End If
            If _templateCphHead IsNot Nothing Then
                InstantiateInContentPlaceHolder(placeHolder, _templateCphHead)
            End If
            Return placeHolder
        End Function

        Private Function BuildHead1() As HtmlHead
            ' The HtmlHead becomes the page's header, so page code can add to it. Its children
            ' render in the order added below, and cphHead is added last so that a content page's
            ' head tags follow the master's own.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildCompatibilityMeta())
            parser.AddParsedSubObject(BuildTitle())
            parser.AddParsedSubObject(BuildJQueryUiStylesheet())
            parser.AddParsedSubObject(BuildCommandBuilderStylesheet())
            parser.AddParsedSubObject(BuildMainStylesheet())
            parser.AddParsedSubObject(BuildFileImportStylesheet())
            parser.AddParsedSubObject(BuildTabsStylesheet())
            parser.AddParsedSubObject(BuildFontAwesomeStylesheet())
            parser.AddParsedSubObject(BuildScriptsLiteral())
            parser.AddParsedSubObject(BuildSecondCompatibilityMeta())
            parser.AddParsedSubObject(BuildResetStylesheet())
            parser.AddParsedSubObject(BuildStyleStylesheet())
            parser.AddParsedSubObject(BuildShortcutIcon())
            parser.AddParsedSubObject(BuildCphHead())
            Return head
        End Function

        Private Function BuildBodyOpenLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
        End Function

        Private Function BuildHeaderOpenLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "    <div id=""header"" class=""container"">" & vbCrLf & "        <a id=""logo"" href=""../Default.aspx"">")
        End Function

        Private Function BuildImgLogo() As Image
            Dim logo As New Image()
            imgLogo = logo
            ' The skin is applied before the properties are set, so the explicit ID, ImageUrl and
            ' AlternateText win over any theme skin values. Every builder below keeps the same
            ' order.
            logo.ApplyStyleSheetSkin(Me.Page)
            logo.ID = "imgLogo"
            ' ImageUrl is resolved against the master's folder, like the stylesheet hrefs. The
            ' surrounding anchor's ../Default.aspx is raw text and resolves against the request
            ' URL instead.
            logo.ImageUrl = "images/valrabex_logo.png"
            logo.AlternateText = "Valrabex Management Console"
            Return logo
        End Function

        Private Function BuildSessionOpenLiteral() As LiteralControl
            Return New LiteralControl("</a>" & vbCrLf & "        <div align=""right"">" & vbCrLf & "            <ul id=""session"">" & vbCrLf & "              <li id=""user"">")
        End Function

        Private Function BuildLblDisplayName() As Label
            Dim label As New Label()
            lblDisplayName = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblDisplayName"
            ' Renders no text until code sets Text.
            label.Text = ""
            Return label
        End Function

        Private Function BuildValidatorText() As LiteralControl
            Return New LiteralControl("*")
        End Function

        Private Function BuildValJALVIRIOConsole() As CustomValidator
            ' No ControlToValidate and no ServerValidate handler are set here. When its IsValid is
            ' False it shows the asterisk in place and adds ErrorMessage to valSummary.
            Dim validator As New CustomValidator()
            valJALVIRIOConsole = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "valJALVIRIOConsole"
            validator.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim text As LiteralControl = BuildValidatorText()
            DirectCast(validator, IParserAccessor).AddParsedSubObject(text)
            Return validator
        End Function

        Private Function BuildUserSpacingLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "                ")
        End Function

        Private Function BuildDdlCompanyList() As DropDownList
            Dim list As New DropDownList()
            ddlCompanyList = list
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "ddlCompanyList"
            ' An invisible control is not rendered at all, so the list is absent from the page
            ' until Visible is set to True. After that, AutoPostBack posts frmMaster on every
            ' change of selection.
            list.Visible = False
            list.AutoPostBack = True
            Return list
        End Function

        Private Function BuildLogoutOpenLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "              </li>" & vbCrLf & "              <li id=""logout"">")
        End Function

        Private Function BuildLogoutText() As LiteralControl
            Return New LiteralControl("Log Out")
        End Function

        Private Function BuildBtnLogout() As LinkButton
            ' A LinkButton posts back through script and must render inside the server form, which
            ' is why BuildFrmMaster adds it there.
            Dim button As New LinkButton()
            btnLogout = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "btnLogout"
            Dim text As LiteralControl = BuildLogoutText()
            DirectCast(button, IParserAccessor).AddParsedSubObject(text)
            Return button
        End Function

        Private Function BuildNavOpenLiteral() As LiteralControl
            Return New LiteralControl("</li>" & vbCrLf & "            </ul>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <br />" & vbCrLf & "    <div id=""bar""></div>" & vbCrLf & "    <div id=""main"" class=""container"">" & vbCrLf & "       <div id=""nav"">" & vbCrLf & "            <fieldset>" & vbCrLf & "                <legend>Management</legend>" & vbCrLf & "                ")
        End Function

        Private Sub ApplyNavSelectedStyle(style As MenuItemStyle)
            ' FromArgb with three values gives an opaque colour: alpha 255, red 77, green 140,
            ' blue 10.
            style.BackColor = System.Drawing.Color.FromArgb(77, 140, 10)
            style.ForeColor = System.Drawing.Color.White
            style.BorderStyle = BorderStyle.Solid
            style.BorderColor = System.Drawing.Color.FromArgb(77, 140, 10)
            style.BorderWidth = New Unit(1.0, UnitType.Pixel)
            ' Height and horizontal padding are set only for the main menu.
            ' ApplyNavAdminSelectedStyle uses the same colours and border but leaves these two at
            ' their defaults.
            style.Height = New Unit(40.0, UnitType.Pixel)
            style.HorizontalPadding = New Unit(0.0, UnitType.Pixel)
        End Sub

        Private Function BuildDashboardItem() As MenuItem
            Dim item As New MenuItem()
            ' The ~ path is resolved from the application root, so the link works from any page.
            ' ImageUrl below is resolved against the master's folder.
            item.NavigateUrl = "~/Admin/Admin.aspx"
            item.Text = " Dashboard"
            item.Value = "Admin"
            item.ImageUrl = "images/home.png"
            Return item
        End Function

        Private Sub AddNavItems(items As MenuItemCollection)
            Dim item As MenuItem = BuildDashboardItem()
            items.Add(item)
        End Sub

        Private Function BuildMnuNav() As Menu
            Dim menu As New Menu()
            mnuNav = menu
            menu.ApplyStyleSheetSkin(Me.Page)
            menu.ID = "mnuNav"
            menu.CssClass = "menu"
            ' With view state off, items are not restored on postback. The Dashboard item still
            ' appears because this tree adds it again on every request, but items added at run
            ' time must be added again each request too.
            menu.EnableViewState = False
            ' The menu emits no style block of its own, so its look comes from the menu class in
            ' the linked sheets plus the properties set inline here.
            menu.IncludeStyleBlock = False
            menu.Orientation = Orientation.Vertical
            menu.BackColor = System.Drawing.Color.White
            menu.Font.Bold = False
            menu.Font.Size = FontUnit.Medium
            ApplyNavSelectedStyle(menu.StaticSelectedStyle)
            AddNavItems(menu.Items)
            Return menu
        End Function

        Private Function BuildAdminToolsLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "                <br />" & vbCrLf & "                <br />" & vbCrLf & "                <hr />" & vbCrLf & "                <legend>Administrative Tools</legend>" & vbCrLf & "                ")
        End Function

        ''' <summary>
        ''' Same colours and border as the main menu's selected style, without the fixed height or
        ''' padding.
        ''' </summary>
        Private Sub ApplyNavAdminSelectedStyle(style As MenuItemStyle)
            style.BackColor = System.Drawing.Color.FromArgb(77, 140, 10)
            style.ForeColor = System.Drawing.Color.White
            style.BorderStyle = BorderStyle.Solid
            style.BorderColor = System.Drawing.Color.FromArgb(77, 140, 10)
            style.BorderWidth = New Unit(1.0, UnitType.Pixel)
        End Sub

        Private Function BuildMnuNavAdmin() As Menu
            Dim menu As New Menu()
            mnuNavAdmin = menu
            menu.ApplyStyleSheetSkin(Me.Page)
            menu.ID = "mnuNavAdmin"
            menu.CssClass = "menu"
            menu.EnableViewState = False
            menu.IncludeStyleBlock = False
            menu.Orientation = Orientation.Vertical
            menu.BackColor = System.Drawing.Color.White
            menu.Font.Bold = False
            menu.Font.Size = FontUnit.Medium
            ' The menu starts with no items; only its styling is set here.
            ApplyNavAdminSelectedStyle(menu.StaticSelectedStyle)
            Return menu
        End Function

        Private Function BuildContentOpenLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "            </fieldset>" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""content"">" & vbCrLf & "            ")
        End Function

        Private Function BuildValSummary() As ValidationSummary
            ' Gathers the ErrorMessage of every invalid validator on the page, including
            ' valJALVIRIOConsole, whose own display is only the asterisk.
            Dim summary As New ValidationSummary()
            valSummary = summary
            summary.ApplyStyleSheetSkin(Me.Page)
            summary.ID = "valSummary"
            Return summary
        End Function

        Private Function BuildInfoSpacingLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildLblInfo() As Label
            Dim label As New Label()
            lblInfo = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblInfo"
            label.Text = ""
            ' Set after the skin is applied, so blue overrides any colour the skin gives.
            label.ForeColor = System.Drawing.Color.Blue
            Return label
        End Function

        Private Function BuildMainSpacingLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "            ")
        End Function

        Private Function BuildCphMain() As ContentPlaceHolder
            ' Same lookup as BuildCphHead but with the key cphMain. The placeholder sits inside
            ' frmMaster, so controls on a content page that post back get a server form.
            Dim placeHolder As New ContentPlaceHolder()
            cphMain = placeHolder
            placeHolder.ID = "cphMain"
            If ContentTemplates IsNot Nothing Then
                _templateCphMain = DirectCast(ContentTemplates("cphMain"), ITemplate)
            End If
            If _templateCphMain IsNot Nothing Then
                InstantiateInContentPlaceHolder(placeHolder, _templateCphMain)
            End If
            Return placeHolder
        End Function

        Private Function BuildFooterOpenLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""footer"" class=""container clear"">" & vbCrLf & "        <p>" & vbCrLf & "            ")
        End Function

        Private Function BuildLblCopyright() As Label
            Dim label As New Label()
            lblCopyright = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblCopyright"
            ' The text is the ID itself and is shown as is unless code replaces it. lblVersion
            ' below works the same way.
            label.Text = "lblCopyright"
            Return label
        End Function

        Private Function BuildFooterLinksLiteral() As LiteralControl
            ' Raw markup with external links and literal separators. It is not URL-resolved and
            ' needs no server form.
            Return New LiteralControl("&nbsp;<a href=""http://www.valrabex.example/"" target=""_blank"">Valrabex Systems</a> | <a href=""http://www.passwordvault.example/support"" target=""_blank"">Password Vault Support</a> | <a href=""http://enterprise.filesync.example/support/"" target=""_blank"">File Sync Support</a> | ")
        End Function

        Private Function BuildLblVersion() As Label
            Dim label As New Label()
            lblVersion = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblVersion"
            label.Text = "lblVersion"
            Return label
        End Function

        Private Function BuildFooterCloseLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf & "        </p>" & vbCrLf & "        <p>" & vbCrLf & "            Enterprise Solutions: <a href=""http://enterprise.passwordvault.example/"" target=""_blank"">Single Sign-On</a> | <a href=""http://enterprise.filesync.example/"" target=""_blank"">Network File Synchronization</a> | <a href=""http://www.valrabex.example/cobol/"" target=""_blank"">Cobol File Conversion</a>" & vbCrLf & "        </p>" & vbCrLf & vbTab & "</div>" & vbCrLf & "    ")
        End Function

        Private Function BuildFrmMaster() As HtmlForm
            ' ASP.NET allows one server form per page, so every postback control in the master and
            ' in cphMain sits inside this form. Children render in the order added, and the
            ' literals open and close the divs between controls, so moving a control means moving
            ' its matching literals too.
            Dim form As New HtmlForm()
            frmMaster = form
            form.ID = "frmMaster"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(BuildHeaderOpenLiteral())
            parser.AddParsedSubObject(BuildImgLogo())
            parser.AddParsedSubObject(BuildSessionOpenLiteral())
            parser.AddParsedSubObject(BuildLblDisplayName())
            parser.AddParsedSubObject(BuildValJALVIRIOConsole())
            parser.AddParsedSubObject(BuildUserSpacingLiteral())
            parser.AddParsedSubObject(BuildDdlCompanyList())
            parser.AddParsedSubObject(BuildLogoutOpenLiteral())
            parser.AddParsedSubObject(BuildBtnLogout())
            parser.AddParsedSubObject(BuildNavOpenLiteral())
            parser.AddParsedSubObject(BuildMnuNav())
            parser.AddParsedSubObject(BuildAdminToolsLiteral())
            parser.AddParsedSubObject(BuildMnuNavAdmin())
            parser.AddParsedSubObject(BuildContentOpenLiteral())
            parser.AddParsedSubObject(BuildValSummary())
            parser.AddParsedSubObject(BuildInfoSpacingLiteral())
            parser.AddParsedSubObject(BuildLblInfo())
            parser.AddParsedSubObject(BuildMainSpacingLiteral())
            parser.AddParsedSubObject(BuildCphMain())
            parser.AddParsedSubObject(BuildFooterOpenLiteral())
            parser.AddParsedSubObject(BuildLblCopyright())
            parser.AddParsedSubObject(BuildFooterLinksLiteral())
            parser.AddParsedSubObject(BuildLblVersion())
            parser.AddParsedSubObject(BuildFooterCloseLiteral())
            Return form
        End Function

        Private Function BuildHtmlCloseLiteral() As LiteralControl
            ' Closes the body and html elements opened by BuildBodyOpenLiteral and
            ' BuildDoctypeLiteral.
            Return New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Function

        Private Sub BuildControlTree(container As segconsole_master)
            ' FrameworkInitialize calls this with Me. The five pieces make up the whole page in
            ' this order: the doctype and html open tag, the head, the body open tag, the form,
            ' and the closing tags.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildDoctypeLiteral())
            parser.AddParsedSubObject(BuildHead1())
            parser.AddParsedSubObject(BuildBodyOpenLiteral())
            parser.AddParsedSubObject(BuildFrmMaster())
            parser.AddParsedSubObject(BuildHtmlCloseLiteral())
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first, then the tree is built once, before Init. The
            ' control fields are therefore set before any page event handler uses them.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
