' Builds the control tree for the admin report page at run time, as a class derived from
' Admin_Report and placed inside a master page. BuildControlTree sets the master page and
' registers two content templates, cphHead and cphMain. When the master page instantiates them,
' BuildHeadContent adds the script and stylesheet tags, and BuildMainContent assembles the report
' menu. The menu is raw HTML split across LiteralControl pieces, with server controls placed
' between them. Each BuildControl method stores the control it creates in an inherited member, so
' Admin_Report code can reach it. Shared state is limited to the file dependency list, which the
' first instance computes and every later instance reuses.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_report_aspx
        Inherits Global.Admin_Report

        ''' <summary>
        ''' Shared across every instance of the page. It is false only until the first constructor
        ''' has filled fileDependencies.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Wrapped form of the four virtual paths listed in the constructor. FrameworkInitialize
        ''' registers it on every request, so edits to any of those files are tracked against this
        ''' page type.
        ''' </summary>
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the shared block, so each page object knows its own
            ' virtual path.
            Me.AppRelativeVirtualPath = "~/Admin/Report.aspx"
            ' Only the first construction builds the dependency list; later instances skip this
            ' block and reuse the stored value.
            If Not initialized Then
                ' A VB upper bound of 3 gives four slots, indexes 0 to 3. Adding a dependency
                ' means raising this bound as well.
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/Report.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/Report.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Applied per instance, every time the constructor runs, not just in the one-time
            ' block above.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by method name, such as
        ''' Page_Load. Page event handlers must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildHeadLiteral() As LiteralControl
            ' The font-awesome href starts with "/../". A browser resolves that against the site
            ' root, so it does not point at the named CDN host.
            Dim literal As New LiteralControl(vbCrLf &
                "    <script type='text/javascript' src='../javascripts/jquery.js'></script>" & vbCrLf &
                "    <script type='text/javascript' src='../javascripts/jquery-ui.min.js'></script>" & vbCrLf &
                "    <link rel=""stylesheet"" href=""../stylesheets/jquery-ui.min.css"" />" & vbCrLf &
                "    <link rel=""stylesheet"" href=""../stylesheets/main.css""/>" & vbCrLf &
                "    <link href=""/../netdna.bootstrapcdn.com/font-awesome/4.1.0/css/font-awesome.min.css"" rel=""stylesheet""/>" & vbCrLf)
            ' Ties the literal to this page as its owning template control.
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As Control)
            Dim literal As LiteralControl = BuildHeadLiteral()
            ' Casting to IParserAccessor lets the literal be added the way parsed markup would be,
            ' through AddParsedSubObject, instead of through Controls.Add.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildMainStartLiteral() As LiteralControl
            ' Opens two nested nav_container_reports divs. BuildMainEndLiteral closes both, so the
            ' two methods must change together.
            Dim literal As New LiteralControl(vbCrLf &
                "    <div class=""nav_container_reports"">" & vbCrLf &
                "        <h2>" & vbCrLf &
                "            Please Select which report you would like to view: " & vbCrLf &
                "        </h2>" & vbCrLf &
                "        <div class=""nav_container_reports"">" & vbCrLf &
                "            ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRFStartLiteral() As LiteralControl
            ' Ends with an open "<dt>" tag. The usrHist link button added right after it fills
            ' that term, and BuildUserDdStartLiteral closes it. Moving any piece breaks the HTML
            ' nesting.
            Return New LiteralControl("   " & vbCrLf &
                "                <div class=""report_item"">" & vbCrLf &
                "                    <h3 class=""report_group_header"">RoboForm</h3>" & vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class=""report_content"">" & vbCrLf &
                "                    <dl>" & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=JALVIRIOUser_RF&.aspx"">Users</a> </dt>" & vbCrLf &
                "                        <dd>Provides information about Console Users</dd> " & vbCrLf &
                "                        " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=RfUserStatus&.aspx"">Users statuses</a> </dt>" & vbCrLf &
                "                        <dd>Provides information about Console Users and their statuses</dd> " & vbCrLf &
                vbCrLf &
                "                        <dt>")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUsrHistTextLiteral() As LiteralControl
            Return New LiteralControl("User History")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlUsrHist() As LinkButton
            ' The LinkButton posts back instead of following an href like the plain report links
            ' around it.
            Dim button As New LinkButton()
            ' Stores the new control in the inherited usrHist member before configuring it, so
            ' page code sees the same instance that joins the tree.
            usrHist = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "usrHist"
            button.CssClass = "report_href"
            Dim text As LiteralControl = BuildUsrHistTextLiteral()
            Dim parser As IParserAccessor = button
            ' LinkButton takes a single literal child as its Text, so the button renders with the
            ' caption "User History".
            parser.AddParsedSubObject(text)
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUserDdStartLiteral() As LiteralControl
            ' Closes the "<dt>" left open by BuildRFStartLiteral and opens the "<dd>" that holds
            ' the user selection panel. BuildRFMiddleLiteral closes that "<dd>".
            Return New LiteralControl("</dt>" & vbCrLf &
                "                        <dd>" & vbCrLf &
                "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUserPanelStartLiteral() As LiteralControl
            Return New LiteralControl(" " & vbCrLf &
                "                                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel1TextLiteral() As LiteralControl
            Return New LiteralControl("Please Select User: ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabel1() As Label
            Dim lbl As New Label()
            Label1 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label1"
            ' This placeholder does not survive. The literal added below replaces it, so the label
            ' shows "Please Select User: ".
            lbl.Text = "Label"
            ' FontUnit.Medium is a named relative size, not a point value.
            lbl.Font.Size = FontUnit.Medium
            Dim text As LiteralControl = BuildLabel1TextLiteral()
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(text)
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUserSpacerLiteral() As LiteralControl
            Return New LiteralControl("  ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlDdlUser() As DropDownList
            Dim list As New DropDownList()
            ddlUser = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "ddlUser"
            ' Any change of selection posts the form back at once. No handler is attached in this
            ' class.
            list.AutoPostBack = True
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildUserPanelEndLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf &
                "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPnlSelectUser() As Panel
            Dim pnl As New Panel()
            pnlSelectUser = pnl
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlSelectUser"
            ' Starts hidden, so the label and the user list are not rendered until something sets
            ' Visible to True. Nothing in this class does.
            pnl.Visible = False
            Dim startLiteral As LiteralControl = BuildUserPanelStartLiteral()
            Dim lbl As Label
            Dim spacer As LiteralControl
            Dim list As DropDownList
            Dim endLiteral As LiteralControl
            Dim parser As IParserAccessor = pnl
            ' Children are added in render order: spacing, label, two spaces, list, then trailing
            ' whitespace.
            parser.AddParsedSubObject(startLiteral)
            lbl = BuildControlLabel1()
            parser.AddParsedSubObject(lbl)
            spacer = BuildUserSpacerLiteral()
            parser.AddParsedSubObject(spacer)
            list = BuildControlDdlUser()
            parser.AddParsedSubObject(list)
            endLiteral = BuildUserPanelEndLiteral()
            parser.AddParsedSubObject(endLiteral)
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRFMiddleLiteral() As LiteralControl
            ' Closes the user "<dd>", lists the Groups and Files links, then leaves another "<dt>"
            ' open for the fileHist button.
            Return New LiteralControl(vbCrLf &
                "                            Provides Detailed information based on User Name " & vbCrLf &
                "                        </dd>" & vbCrLf &
                "        " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=JALVIRIOGroup_RF&.aspx"">Groups</a></dt>" & vbCrLf &
                "                        <dd>Issues with Roboform Files</dd>" & vbCrLf &
                vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=RFFile&.aspx"">Files</a></dt>" & vbCrLf &
                "                        <dd>Roborm Files</dd>" & vbCrLf &
                vbCrLf &
                "                        <dt>")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFileHistTextLiteral() As LiteralControl
            Return New LiteralControl("File History")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlFileHist() As LinkButton
            Dim button As New LinkButton()
            fileHist = button
            button.ApplyStyleSheetSkin(Me)
            ' Set as a raw attribute, so the rendered anchor carries target="_blank" and the
            ' postback response opens in a new window or tab.
            CType(button, IAttributeAccessor).SetAttribute("target", "_blank")
            button.ID = "fileHist"
            button.CssClass = "report_href"
            Dim text As LiteralControl = BuildFileHistTextLiteral()
            Dim parser As IParserAccessor = button
            ' As with usrHist, the literal becomes the button text, "File History".
            parser.AddParsedSubObject(text)
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFileDdStartLiteral() As LiteralControl
            ' Same shape as BuildUserDdStartLiteral, closing the fileHist term and opening its
            ' description.
            Return New LiteralControl("</dt>" & vbCrLf &
                "                        <dd>" & vbCrLf &
                "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFilePanelStartLiteral() As LiteralControl
            Return New LiteralControl(" " & vbCrLf &
                "                                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel2TextLiteral() As LiteralControl
            Return New LiteralControl("Please Select File: ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            ' Overwritten by the literal added below, giving "Please Select File: ".
            lbl.Text = "Label"
            lbl.Font.Size = FontUnit.Medium
            Dim text As LiteralControl = BuildLabel2TextLiteral()
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(text)
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFileSpacerLiteral() As LiteralControl
            Return New LiteralControl("  ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlDdlFile() As DropDownList
            Dim list As New DropDownList()
            ddlFile = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "ddlFile"
            list.AutoPostBack = True
            ' Set as an inline style attribute, so it renders exactly as given and is not merged
            ' into the control's Width property.
            CType(list, IAttributeAccessor).SetAttribute("style", "width: 77px")
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFilePanelEndLiteral() As LiteralControl
            Return New LiteralControl(vbCrLf &
                "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPnlSelectFile() As Panel
            Dim pnl As New Panel()
            pnlSelectFile = pnl
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlSelectFile"
            ' Hidden at start, like pnlSelectUser. Its list is not rendered until page code makes
            ' it visible.
            pnl.Visible = False
            Dim startLiteral As LiteralControl = BuildFilePanelStartLiteral()
            Dim lbl As Label
            Dim spacer As LiteralControl
            Dim list As DropDownList
            Dim endLiteral As LiteralControl
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(startLiteral)
            lbl = BuildControlLabel2()
            parser.AddParsedSubObject(lbl)
            spacer = BuildFileSpacerLiteral()
            parser.AddParsedSubObject(spacer)
            list = BuildControlDdlFile()
            parser.AddParsedSubObject(list)
            endLiteral = BuildFilePanelEndLiteral()
            parser.AddParsedSubObject(endLiteral)
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRFEndLiteral() As LiteralControl
            ' Closes the file "<dd>", the "<dl>" and the report_content div that
            ' BuildRFStartLiteral opened. This is the last piece inside the RF panel.
            Return New LiteralControl(" " & vbCrLf &
                "                            Provides detailed information based on File Name" & vbCrLf &
                "                        </dd>" & vbCrLf &
                "                    </dl>        " & vbCrLf &
                "                </div>" & vbCrLf &
                "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRF() As Panel
            Dim pnl As New Panel()
            ' Stores the panel in the inherited RF member so page code can toggle the whole group.
            RF = pnl
            ' Set before any child is added, so the panel is tied to this page from the start.
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "RF"
            ' The whole group, including both nested selection panels, is hidden unless page code
            ' sets Visible to True. A hidden parent hides its children even when they are marked
            ' visible.
            pnl.Visible = False
            Dim startLiteral As LiteralControl = BuildRFStartLiteral()
            Dim userButton As LinkButton
            Dim userDdStart As LiteralControl
            Dim userPanel As Panel
            Dim middleLiteral As LiteralControl
            Dim fileButton As LinkButton
            Dim fileDdStart As LiteralControl
            Dim filePanel As Panel
            Dim endLiteral As LiteralControl
            Dim parser As IParserAccessor = pnl
            ' The nine children alternate between static HTML and server controls. This order is
            ' what makes the open and close tags in the literals match up.
            parser.AddParsedSubObject(startLiteral)
            userButton = BuildControlUsrHist()
            parser.AddParsedSubObject(userButton)
            userDdStart = BuildUserDdStartLiteral()
            parser.AddParsedSubObject(userDdStart)
            userPanel = BuildControlPnlSelectUser()
            parser.AddParsedSubObject(userPanel)
            middleLiteral = BuildRFMiddleLiteral()
            parser.AddParsedSubObject(middleLiteral)
            fileButton = BuildControlFileHist()
            parser.AddParsedSubObject(fileButton)
            fileDdStart = BuildFileDdStartLiteral()
            parser.AddParsedSubObject(fileDdStart)
            filePanel = BuildControlPnlSelectFile()
            parser.AddParsedSubObject(filePanel)
            endLiteral = BuildRFEndLiteral()
            parser.AddParsedSubObject(endLiteral)
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPanelSeparatorLiteral() As LiteralControl
            ' A line break placed between the two report groups. It renders even when both panels
            ' are hidden.
            Dim literal As New LiteralControl(vbCrLf &
                "            <br />" & vbCrLf &
                "            ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildGSLiteral() As LiteralControl
            ' This group holds only static anchors to ReportViewer.aspx with a rptName query
            ' value, so it needs no server controls. One self-contained literal covers the whole
            ' "<dl>".
            Return New LiteralControl(vbCrLf &
                "                <div class=""report_item"">" & vbCrLf &
                "                    <h3 class=""report_group_header"">GalraTro</h3>" & vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class=""report_content"">" & vbCrLf &
                "                    <dl>" & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=GsUser&.aspx"">Users</a></dt>" & vbCrLf &
                "                        <dd>Users</dd>" & vbCrLf &
                "                                " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=GsUserStatus&.aspx"">Users statuses</a></dt>" & vbCrLf &
                "                        <dd>Provides information about Console Users and their statuses</dd>" & vbCrLf &
                vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=GsGroup&.aspx"">Groups</a></dt>" & vbCrLf &
                "                        <dd>Groups</dd>" & vbCrLf &
                "                                " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=GsJob&"">Jobs</a></dt>" & vbCrLf &
                "                        <dd>Jobs</dd>" & vbCrLf &
                "                                " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=RecentlyRun&.aspx"">Jobs Recently Run</a></dt>" & vbCrLf &
                "                        <dd>Jobs that have recently been executed</dd>" & vbCrLf &
                "                                " & vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=CurrentlyRunning&.aspx"">Jobs Currently Running</a></dt>" & vbCrLf &
                "                        <dd>Jobs that are currently running</dd>" & vbCrLf &
                vbCrLf &
                "                        <dt><a class=""report_href"" href=""ReportViewer.aspx?rptName=UsersLastRunResults&.aspx"">Last jobs run results by users</a></dt>" & vbCrLf &
                "                        <dd>For each User / Job, show detailed log files</dd>" & vbCrLf &
                "                    </dl>          " & vbCrLf &
                "                </div>" & vbCrLf &
                "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlGS() As Panel
            Dim pnl As New Panel()
            GS = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "GS"
            ' Hidden at start, like RF. The heading and the outer divs still render when both
            ' groups are hidden.
            pnl.Visible = False
            Dim literal As LiteralControl = BuildGSLiteral()
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(literal)
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildMainEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "        </div>" & vbCrLf &
                "     </div>" & vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            ' Fills the cphMain template. Start literal, RF, separator, GS and end literal must
            ' stay in this order, because the outer divs open in the first piece and close in the
            ' last.
            Dim startLiteral As LiteralControl = BuildMainStartLiteral()
            Dim rfPanel As Panel
            Dim separator As LiteralControl
            Dim gsPanel As Panel
            Dim endLiteral As LiteralControl
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(startLiteral)
            rfPanel = BuildControlRF()
            parser.AddParsedSubObject(rfPanel)
            separator = BuildPanelSeparatorLiteral()
            parser.AddParsedSubObject(separator)
            gsPanel = BuildControlGS()
            parser.AddParsedSubObject(gsPanel)
            endLiteral = BuildMainEndLiteral()
            parser.AddParsedSubObject(endLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As admin_report_aspx)
            ' An empty title is assigned here, so any title text comes from elsewhere.
            page.Title = ""
            ' The master page is set before the content templates are added. "cphHead" and
            ' "cphMain" must match ContentPlaceHolder IDs in JALVIRIOConsole.master, or the page fails
            ' to build.
            page.MasterPageFile = "~/JALVIRIOConsole.master"
            ' Runs after MasterPageFile is set and before the content templates are added, which
            ' is the order in which this method prepares the page.
            InitializeCulture()
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = page
            ' Whitespace between the content blocks is added directly to the page. It is the
            ' page's only direct child markup outside the two content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, then the tree is built, so the base class can
            ' finish its own setup before any child controls exist.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            ' Registers the shared dependency list built in the constructor. This relies on the
            ' constructor having run before FrameworkInitialize.
            AddWrappedFileDependencies(fileDependencies)
            ' Turns on request validation. Form, query string and cookie values are checked when
            ' they are read, and suspicious input raises an error.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value instead of computing one, so every instance of this page type
            ' reports the same hash.
            Return -657391318
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Adds nothing of its own; the base page handles the whole request lifecycle,
            ' including FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
