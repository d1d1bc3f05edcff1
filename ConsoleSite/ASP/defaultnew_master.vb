' Builds the master page's markup and server controls in code rather than from parsed markup. The
' constructor registers two content placeholder names, and FrameworkInitialize calls
' BuildControlTree, which appends, in order, the doctype literal, a server head, the body-opening
' literal, a server form and the closing-scripts literal. Each Build function creates and returns
' one new control, and the head and form builders add their children's results through
' IParserAccessor.AddParsedSubObject, so the order of those calls is the order of the rendered
' output. The two placeholder builders take templates supplied by a content page and instantiate
' them inside the placeholders, keeping each template in a private field that a public property
' exposes.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Head1, cphHead, cphMain and frmMaster are assigned below but not declared in this class, so
    ''' they come from the inherited DefaultNew_Master and must keep those names there.
    ''' </summary>
    Public Class defaultnew_master
        Inherits Global.DefaultNew_Master

        ' Handlers are wired by Handles clauses, so Page_Load must not be bound a second time.
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' These hold the templates for the two placeholders. Each can be set through its property,
        ''' but the placeholder builders replace it whenever the page supplies ContentTemplates.
        ''' </summary>
        Private m_Template_cphHead As ITemplate
        Private m_Template_cphMain As ITemplate

        ''' <summary>
        ''' Registers each placeholder under the lowercase form of the ID its builder assigns. A new
        ''' placeholder needs an entry here as well as its own builder.
        ''' </summary>
        Public Sub New()
            ' This is the app-relative path the control reports as its own, and it is the base
            ' from which relative URLs on its server controls are resolved.
            Me.AppRelativeVirtualPath = "~/DefaultNew.master"
            ContentPlaceHolders.Add("cphhead")
            ContentPlaceHolders.Add("cphmain")
        End Sub

        ''' <summary>
        ''' TemplateInstance.Single means the template is instantiated once, so controls declared
        ''' inside it can be exposed as members of the page. TemplateContainer names MasterPage as
        ''' the naming container for binding expressions.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_cphHead As ITemplate
            Get
                Return m_Template_cphHead
            End Get
            Set(value As ITemplate)
                m_Template_cphHead = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_cphMain As ITemplate
            Get
                Return m_Template_cphMain
            End Get
            Set(value As ITemplate)
                m_Template_cphMain = value
            End Set
        End Property

        ''' <summary>
        ''' Emits the XHTML Strict doctype and the opening html element as raw text. The closing
        ''' html tag is written by BuildDocumentEnd, so the two must be changed together.
        ''' </summary>
        Private Function BuildDocumentStart() As LiteralControl
            Return New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Strict//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">" & vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""en"">" & vbCrLf)
        End Function

        ''' <summary>
        ''' HtmlMeta has no charset property, so the attribute is written through
        ''' IAttributeAccessor, which renders any name and value pair onto the tag.
        ''' </summary>
        Private Function BuildMetaCharset() As HtmlMeta
            Dim meta As New HtmlMeta()
            CType(meta, IAttributeAccessor).SetAttribute("charset", "utf-8")
            meta.Content = ""
            Return meta
        End Function

        ''' <summary>
        ''' Uses the same attribute route as the charset meta, and pairs the http-equiv name with
        ''' the value held in Content.
        ''' </summary>
        Private Function BuildMetaCompatible() As HtmlMeta
            Dim meta As New HtmlMeta()
            CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            meta.Content = "IE=edge"
            Return meta
        End Function

        Private Function BuildMetaViewport() As HtmlMeta
            Dim meta As New HtmlMeta()
            meta.Name = "viewport"
            meta.Content = "width=device-width, initial-scale=1"
            Return meta
        End Function

        Private Function BuildMetaDescription() As HtmlMeta
            Dim meta As New HtmlMeta()
            meta.Name = "description"
            meta.Content = ""
            Return meta
        End Function

        Private Function BuildMetaAuthor() As HtmlMeta
            Dim meta As New HtmlMeta()
            meta.Name = "author"
            meta.Content = ""
            Return meta
        End Function

        Private Function BuildTitleText() As LiteralControl
            Return New LiteralControl("JobServer Enterprise")
        End Function

        ''' <summary>
        ''' The fixed text becomes the title's only parsed child. Because the head is a server
        ''' control, a content page can still replace the text through Page.Title.
        ''' </summary>
        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim text As LiteralControl = BuildTitleText()
            CType(title, IParserAccessor).AddParsedSubObject(text)
            Return title
        End Function

        ''' <summary>
        ''' Each of the eight stylesheet builders sets rel through IAttributeAccessor and differs
        ''' from the others only in Href. The order in which BuildHead1 adds them decides which
        ''' rules win when they conflict.
        ''' </summary>
        Private Function BuildLinkBootstrap() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/plugins/bootstrap/bootstrap.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkSidebar() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/resources/css/simple-sidebar.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkDashboard() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/resources/css/dashboard.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkLoader() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/resources/css/loader.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkRoboto() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/plugins/material/roboto.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkMaterial() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/plugins/material/material.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkRipples() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/plugins/material/ripples.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildLinkSnackbar() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "new_skin_content/plugins/snackbar/snackbar.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        ''' <summary>
        ''' Assigns the inherited cphHead before setting the ID so that code can reach the
        ''' placeholder. When ContentTemplates exists, its cphHead entry replaces whatever was set
        ''' through Template_cphHead. A template that is present is then instantiated into the
        ''' placeholder; with none, the placeholder renders empty.
        ''' </summary>
        Private Function BuildCphHead() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            cphHead = holder
            holder.ID = "cphHead"
            If ContentTemplates IsNot Nothing Then
                m_Template_cphHead = CType(ContentTemplates("cphHead"), ITemplate)
            End If
            If m_Template_cphHead IsNot Nothing Then
                InstantiateInContentPlaceHolder(holder, m_Template_cphHead)
            End If
            Return holder
        End Function

        ''' <summary>
        ''' The constructor argument sets the tag name. Children are added in render order: the meta
        ''' tags, then the title, then the eight stylesheets, with cphHead last. That puts head
        ''' markup from a content page after the shared stylesheets, so its rules can override
        ''' theirs.
        ''' </summary>
        Private Function BuildHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildMetaCharset())
            parser.AddParsedSubObject(BuildMetaCompatible())
            parser.AddParsedSubObject(BuildMetaViewport())
            parser.AddParsedSubObject(BuildMetaDescription())
            parser.AddParsedSubObject(BuildMetaAuthor())
            parser.AddParsedSubObject(BuildTitle())
            parser.AddParsedSubObject(BuildLinkBootstrap())
            parser.AddParsedSubObject(BuildLinkSidebar())
            parser.AddParsedSubObject(BuildLinkDashboard())
            parser.AddParsedSubObject(BuildLinkLoader())
            parser.AddParsedSubObject(BuildLinkRoboto())
            parser.AddParsedSubObject(BuildLinkMaterial())
            parser.AddParsedSubObject(BuildLinkRipples())
            parser.AddParsedSubObject(BuildLinkSnackbar())
            parser.AddParsedSubObject(BuildCphHead())
            Return head
        End Function

        Private Function BuildBodyStart() As LiteralControl
            ' Opens the body element, which BuildDocumentEnd closes. The trailing spaces only
            ' indent the form tag that follows.
            Return New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
        End Function

        ''' <summary>
        ''' Renders the static sidebar and header, then opens the content wrappers as one literal.
        ''' It ends with four divs still open (wrapper, page-content-wrapper, container-fluid and
        ''' row), and the four closing tags in BuildLayoutEnd must match them.
        ''' </summary>
        Private Function BuildLayoutStart() As LiteralControl
            Return New LiteralControl(vbCrLf &
                "        <div id=""wrapper"">" & vbCrLf &
                "            <div id=""sidebar-wrapper"" class=""shadow-z-4"">" & vbCrLf &
                "                <div class=""sidebar-header"">" & vbCrLf &
                "                    <img src=""new_skin_content/resources/images/logos/logo_enterprise.png"" />" & vbCrLf &
                "                </div>" & vbCrLf &
                "                <hr />" & vbCrLf &
                "                <div class=""sidebar-group-title"">" & vbCrLf &
                vbCrLf &
                "                </div>" & vbCrLf &
                vbCrLf &
                "                <ul class=""sidebar-nav"">" & vbCrLf &
                "                    <li>" & vbCrLf &
                "                        <a href=""#""><p>Purchase Licenses</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Product Bundles</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Request a Demo</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Download Desktop Trial</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Download Server Trial</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li>" & vbCrLf &
                "                        <a href=""#""><p>Contact Solutions Team</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Product Pricing</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                    <li >" & vbCrLf &
                "                        <a href=""#""><p>Tech Support</p></a>" & vbCrLf &
                "                    </li>" & vbCrLf &
                "                </ul>" & vbCrLf &
                "            </div>" & vbCrLf &
                vbCrLf &
                "            <div class=""head row"">" & vbCrLf &
                "                <div class=""col-lg-12"">" & vbCrLf &
                "                    <div class=""main_head_wrapper inline-headers shadow-z-1 "">" & vbCrLf &
                "                        <h1>JALVIRIOConsole</h1>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            </div>" & vbCrLf &
                vbCrLf &
                "            <div id=""page-content-wrapper"" >" & vbCrLf &
                "                <div class=""container-fluid"">" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        ")
        End Function

        ''' <summary>
        ''' Same pattern as BuildCphHead. The cphMain entry from ContentTemplates replaces any
        ''' template set through Template_cphMain, and the result is instantiated inside the
        ''' inherited cphMain.
        ''' </summary>
        Private Function BuildCphMain() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            cphMain = holder
            holder.ID = "cphMain"
            If ContentTemplates IsNot Nothing Then
                m_Template_cphMain = CType(ContentTemplates("cphMain"), ITemplate)
            End If
            If m_Template_cphMain IsNot Nothing Then
                InstantiateInContentPlaceHolder(holder, m_Template_cphMain)
            End If
            Return holder
        End Function

        ''' <summary>
        ''' Closes the four divs that BuildLayoutStart left open, in reverse order, so the main
        ''' placeholder sits inside the row div.
        ''' </summary>
        Private Function BuildLayoutEnd() As LiteralControl
            Return New LiteralControl(vbCrLf &
                "                    </div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </div>" & vbCrLf &
                "    ")
        End Function

        ''' <summary>
        ''' The layout and the main placeholder are children of the server form, so controls from
        ''' the main content template are inside frmMaster and can post back. The head placeholder
        ''' lies outside any form.
        ''' </summary>
        Private Function BuildFrmMaster() As HtmlForm
            Dim form As New HtmlForm()
            ' The inherited frmMaster is assigned before the ID is set, matching the order used
            ' for Head1 and the placeholders.
            frmMaster = form
            form.ID = "frmMaster"
            Dim parser As IParserAccessor = form
            ' These three adds must stay in this order: opening layout markup, placeholder,
            ' closing markup. Otherwise the div nesting in the output breaks.
            parser.AddParsedSubObject(BuildLayoutStart())
            parser.AddParsedSubObject(BuildCphMain())
            parser.AddParsedSubObject(BuildLayoutEnd())
            Return form
        End Function

        ''' <summary>
        ''' Scripts load after the form, with jQuery first, ahead of the Bootstrap and jQuery
        ''' Validate plugins that use it. The literal then closes the body opened by BuildBodyStart
        ''' and the html element opened by BuildDocumentStart.
        ''' </summary>
        Private Function BuildDocumentEnd() As LiteralControl
            Return New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"" src=""new_skin_content/plugins/jquery/jquery.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/plugins/bootstrap/bootstrap.min.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/plugins/material/ripples.min.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/plugins/material/material.min.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/plugins/bootbox/bootbox.min.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/plugins/snackbar/snackbar.min.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/resources/js/common/sidemenu.js""></script>" & vbCrLf &
                vbTab & "<script type=""text/javascript"" src=""new_skin_content/resources/js/helpers/snackbarHelper.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""new_skin_content/resources/js/common/form.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""new_skin_content/resources/js/pages/login.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""new_skin_content/plugins/validate/jquery.validate.min.js""></script>" & vbCrLf &
                "</body>" & vbCrLf &
                "</html>")
        End Function

        ''' <summary>
        ''' Adds the five top-level pieces to the master page's own control collection in render
        ''' order. The html and body tags exist only as raw text, split across BuildDocumentStart,
        ''' BuildBodyStart and BuildDocumentEnd, so no server control represents them.
        ''' </summary>
        Private Sub BuildControlTree(ctrl As defaultnew_master)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildDocumentStart())
            parser.AddParsedSubObject(BuildHead1())
            parser.AddParsedSubObject(BuildBodyStart())
            parser.AddParsedSubObject(BuildFrmMaster())
            parser.AddParsedSubObject(BuildDocumentEnd())
        End Sub

        ''' <summary>
        ''' Base initialization runs first, and only then is the tree built. Building here means the
        ''' head, the form and the instantiated placeholder contents exist before the control's
        ''' later life-cycle events run.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
