Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms

Namespace ASP
Public Class admin_reports_segreport_aspx
    Inherits Global.Admin_reports_Default

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Admin/reports/JALVIRIOReport.aspx"
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree()
        Request.ValidateInput()
    End Sub

    Private Sub BuildControlTree()
        InitializeCulture()
        Dim parser As IParserAccessor = Me
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        parser.AddParsedSubObject(BuildHead())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div style=""/*align-content: center; margin-left: 0; margin-right: auto;  width: 80%;*/"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(BuildForm())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & "  "))
    End Sub

    Private Function BuildHead() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(New HtmlTitle())
        Return head
    End Function

    Private Function BuildForm() As HtmlForm
        Dim frm As New HtmlForm()
        form1 = frm
        frm.ID = "form1"
        CType(frm, IAttributeAccessor).SetAttribute("style", "height:100%")
        Dim parser As IParserAccessor = frm
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return frm
    End Function

    Private Function BuildPanel() As Panel
        Dim pnl As New Panel()
        pnl.ApplyStyleSheetSkin(Me)
        pnl.Height = New Unit(100, UnitType.Percentage)
        Dim parser As IParserAccessor = pnl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildReportViewer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildScriptManager())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Return pnl
    End Function

    Private Function BuildReportViewer() As Microsoft.Reporting.WebForms.ReportViewer
        Dim rv As New Microsoft.Reporting.WebForms.ReportViewer()
        rptViewer = rv
        rv.ApplyStyleSheetSkin(Me)
        rv.ID = "rptViewer"
        rv.Width = New Unit(100, UnitType.Percentage)
        rv.Height = New Unit(100, UnitType.Percentage)
        rv.SizeToReportContent = True
        Return rv
    End Function

    Private Function BuildScriptManager() As Global.System.Web.UI.ScriptManager
        Dim sm As New Global.System.Web.UI.ScriptManager()
        ScriptManager = sm
        sm.ID = "ScriptManager"
        Return sm
    End Function
End Class
End Namespace
