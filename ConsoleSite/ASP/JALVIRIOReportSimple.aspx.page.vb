Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class that builds the whole report page in code on top of Admin_ReportSimple, storing
    ''' the title literals, grid and form in the inherited fields (lblReportTitle,
    ''' lblReportSubTitle, gwTable, form1) that BuildReportView and LoadReportViewer later read and
    ''' fill.
    ''' </summary>
    Public Class admin_reports_segreportsimple_aspx
        Inherits Global.Admin_ReportSimple

        Public Sub New()
            ' Records the app-relative path of the markup this page represents, so framework
            ' features that resolve paths against the page's own location use the Admin/reports
            ' folder.
            Me.AppRelativeVirtualPath = "~/Admin/reports/JALVIRIOReportSimple.aspx"
        End Sub

        ''' <summary>
        ''' Turns off name-based event wiring, so Page_Load in the base class runs only through its
        ''' Handles Me.Load clause and is not bound a second time.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Adding the literal through IParserAccessor makes the text the title's content, the same
        ''' way parsed markup between title tags would be.
        ''' </summary>
        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("GalraTro Users"))
            Return title
        End Function

        ''' <summary>
        ''' Inline stylesheet whose .mGrid rules match the CssClass given to the grid in BuildTable;
        ''' the nth-child(2n) rule shades every even table row whatever class the row carries.
        ''' </summary>
        Private Function BuildStyle() As LiteralControl
            Dim styleText As String = vbCrLf &
                "     <style type=""text/css"">" & vbCrLf &
                "         * {" & vbCrLf &
                "             font-family: ""Helvetica Neue"", ""Lucida Grande"", ""Segoe UI"", Arial, Helvetica, Verdana, sans-serif;" & vbCrLf &
                "         }" & vbCrLf &
                vbCrLf &
                "         h1,h2 {" & vbCrLf &
                "              text-align: center;" & vbCrLf &
                "          }" & vbCrLf &
                "         .mGrid {" & vbCrLf &
                "             width: 80%;" & vbCrLf &
                "             position:absolute;" & vbCrLf &
                "             left:10%; " & vbCrLf &
                "             background-color: #fff; " & vbCrLf &
                "             margin: 5px 0 10px 0; " & vbCrLf &
                "             border: solid 1px #525252; " & vbCrLf &
                "             border-collapse:collapse; " & vbCrLf &
                "         }" & vbCrLf &
                "         .mGrid td { " & vbCrLf &
                "             padding: 2px; " & vbCrLf &
                "             border: solid 1px #c1c1c1; " & vbCrLf &
                "             color: #717171; " & vbCrLf &
                "         }" & vbCrLf &
                "         .mGrid th { " & vbCrLf &
                "             padding: 4px 2px; " & vbCrLf &
                "             color: #fff; " & vbCrLf &
                "             background: #424242 repeat-x top; " & vbCrLf &
                "             border-left: solid 1px #525252; " & vbCrLf &
                "             font-size: 0.9em; " & vbCrLf &
                "         }" & vbCrLf &
                vbCrLf &
                "         .mGrid tr:nth-child(2n){" & vbCrLf &
                "             background: #EEEEEE" & vbCrLf &
                "         }" & vbCrLf &
                vbCrLf &
                "         .mGrid .alt { background: #fcfcfc  repeat-x top; }" & vbCrLf &
                "         .mGrid .pgr { background: #424242 repeat-x top; }" & vbCrLf &
                "         .mGrid .pgr table { margin: 5px 0; }" & vbCrLf &
                "         .mGrid .pgr td { " & vbCrLf &
                "             border-width: 0; " & vbCrLf &
                "             padding: 0 6px; " & vbCrLf &
                "             border-left: solid 1px #666; " & vbCrLf &
                "             font-weight: bold; " & vbCrLf &
                "             color: #fff; " & vbCrLf &
                "             line-height: 12px; " & vbCrLf &
                "         }   " & vbCrLf &
                "         .mGrid .pgr a { color: #666; text-decoration: none; }" & vbCrLf &
                "         .mGrid .pgr a:hover { color: #000; text-decoration: none; }" & vbCrLf &
                "     </style>" & vbCrLf
            Return New LiteralControl(styleText)
        End Function

        ''' <summary>
        ''' Title is added before the style block, and that order is the order in which they render
        ''' inside head.
        ''' </summary>
        Private Function BuildHead() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildTitle())
            parser.AddParsedSubObject(BuildStyle())
            Return head
        End Function

        ''' <summary>
        ''' A Literal renders its text with no wrapping element, so the title sits directly inside
        ''' the h1 written around it; storing it in the field lets BuildReportView set its text
        ''' later.
        ''' </summary>
        Private Function BuildReportTitle() As Literal
            Dim control As New Literal()
            lblReportTitle = control
            control.ID = "lblReportTitle"
            Return control
        End Function

        Private Function BuildReportSubTitle() As Literal
            Dim control As New Literal()
            lblReportSubTitle = control
            control.ID = "lblReportSubTitle"
            Return control
        End Function

        ''' <summary>
        ''' Skin is applied before the explicit settings below, so those settings win over the
        ''' theme. AutoGenerateColumns starts False but BuildReportView switches it to True before
        ''' binding, so columns come from the bound table.
        ''' </summary>
        Private Function BuildTable() As GridView
            Dim grid As New GridView()
            gwTable = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "gwTable"
            ' Keeps the header row visible even when a report returns no rows.
            grid.ShowHeaderWhenEmpty = True
            grid.AutoGenerateColumns = False
            grid.GridLines = GridLines.None
            grid.CssClass = "mGrid"
            grid.AlternatingRowStyle.CssClass = "alt"
            grid.HeaderStyle.CssClass = "GridHeader"
            ' This later assignment replaces "alt", so alternating rows carry GridAtlItem;
            ' even-row shading still comes from the nth-child rule.
            grid.AlternatingRowStyle.CssClass = "GridAtlItem"
            Return grid
        End Function

        ''' <summary>
        ''' Form wrapping only the grid; the whitespace literals on each side reproduce the markup's
        ''' indentation in the output.
        ''' </summary>
        Private Function BuildForm() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            ' IAttributeAccessor writes the style attribute as a raw string instead of going
            ' through the form's style collection.
            CType(form, IAttributeAccessor).SetAttribute("style", "height:100%")
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(BuildTable())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return form
        End Function

        ''' <summary>
        ''' Culture is initialized before any control is created, then children are appended in
        ''' document order: doctype and html open, head, body and div, h1 with the title, h2 with
        ''' the subtitle, the form with the grid, and closing tags. The raw HTML lives in
        ''' LiteralControls, so moving any call changes the nesting of the rendered page.
        ''' </summary>
        Private Sub BuildControlTree(ByVal page As admin_reports_segreportsimple_aspx)
            InitializeCulture()
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            parser.AddParsedSubObject(BuildHead())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div style=""/*align-content: center; margin-left: 0; margin-right: auto;  width: 80%;*/"">" & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <h1>"))
            parser.AddParsedSubObject(BuildReportTitle())
            parser.AddParsedSubObject(New LiteralControl("</h1>" & vbCrLf & "        <h2>"))
            parser.AddParsedSubObject(BuildReportSubTitle())
            parser.AddParsedSubObject(New LiteralControl("</h2>" & vbCrLf & "        "))
            parser.AddParsedSubObject(BuildForm())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & "  "))
        End Sub

        ''' <summary>
        ''' The base runs first, then the tree is built so every control exists before the Load
        ''' event, where Page_Load fills them.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            ' Turns on request validation for form, query string and cookie values, checked as
            ' each collection is read, so the query-string reads in LoadReportViewer are
            ' validated.
            Request.ValidateInput()
        End Sub
    End Class
End Namespace
