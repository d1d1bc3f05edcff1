Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_admin_aspx
        Inherits Global.Admin_Admin

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Admin/Admin.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/Admin.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/Admin.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "    <script type='text/javascript' src='../javascripts/jquery.js'></script>" & vbCrLf &
                "    <script type='text/javascript' src='../javascripts/jquery-ui.min.js'></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jquery.jqplot.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jqplot.pieRenderer.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jqplot.barRenderer.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jqplot.categoryAxisRenderer.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jqplot.dateAxisRenderer.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/jqplot.highlighter.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""../javascripts/admin.script.js""></script>" & vbCrLf &
                "    <link rel=""stylesheet"" type=""text/css"" href=""../stylesheets/admin-page.css"" />" & vbCrLf &
                "    <link rel=""stylesheet"" type=""text/css"" href=""../stylesheets/jquery.jqplot.css"" />" & vbCrLf)
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 218, 984, True})
            Return ctrl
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim child As LiteralControl = Me.__BuildControl__control2()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(child)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1293, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim ctrl As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1434, 1, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlvalAdmin() As CustomValidator
            Dim ctrl As New CustomValidator()
            valAdmin = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "valAdmin"
            ctrl.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim child As LiteralControl = Me.__BuildControl__control4()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1299, 158, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "    <h1>Welcome to the Valrabex Management Console</h1>" & vbCrLf &
                "    <hr />" & vbCrLf &
                "    <h1>License Information</h1>" & vbCrLf &
                "    <div class='alert alert-info'>" & vbCrLf &
                "        <table width=""100%"">" & vbCrLf &
                "          <tr class=""gray"">" & vbCrLf &
                "            <td>Company</td>" & vbCrLf &
                "            <td>Expiration</td>" & vbCrLf &
                "            <td>Client Access Licenses</td>" & vbCrLf &
                "          </tr>" & vbCrLf &
                "          <tr>" & vbCrLf &
                "            <td class=""norm"">")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1457, 367, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCompany() As Label
            Dim ctrl As New Label()
            lblCompany = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCompany"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1824, 44, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf & "            <td class=""good"">")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1868, 36, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblExpirationDate() As Label
            Dim ctrl As New Label()
            lblExpirationDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblExpirationDate"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1904, 51, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As New LiteralControl(" </td>" & vbCrLf & "            <td class=""good"">")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1955, 37, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveCAL() As Label
            Dim ctrl As New Label()
            lblActiveCAL = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveCAL"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1992, 46, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf & "          </tr>" & vbCrLf & "        </table>" & vbCrLf & "        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2038, 50, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <b>Alert:</b>" & vbCrLf & "            <ul>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2202, 63, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrCompany() As Label
            Dim ctrl As New Label()
            lblErrCompany = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrCompany"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2265, 55, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2320, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrExpirationDate() As Label
            Dim ctrl As New Label()
            lblErrExpirationDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrExpirationDate"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2338, 62, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            </ul>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2400, 29, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlCommonAlerts() As Panel
            Dim ctrl As New Panel()
            pnlCommonAlerts = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlCommonAlerts"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert alert-error"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control9())
            parser.AddParsedSubObject(Me.__BuildControllblErrCompany())
            parser.AddParsedSubObject(Me.__BuildControl__control10())
            parser.AddParsedSubObject(Me.__BuildControllblErrExpirationDate())
            parser.AddParsedSubObject(Me.__BuildControl__control11())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2088, 353, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2441, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <b>Warnings:</b><br/>" & vbCrLf & "            <ul>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2545, 71, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim ctrl As New Label()
            lblInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblInfo"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2616, 41, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2657, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblReleaseNotes() As Label
            Dim ctrl As New Label()
            lblReleaseNotes = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblReleaseNotes"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2675, 49, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            </ul>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2724, 29, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlInfo() As Panel
            Dim ctrl As New Panel()
            pnlInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlInfo"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control13())
            parser.AddParsedSubObject(Me.__BuildControllblInfo())
            parser.AddParsedSubObject(Me.__BuildControl__control14())
            parser.AddParsedSubObject(Me.__BuildControllblReleaseNotes())
            parser.AddParsedSubObject(Me.__BuildControl__control15())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2451, 314, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2765, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSendLicData() As Button
            Dim ctrl As New Button()
            btnSendLicData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSendLicData"
            ctrl.CssClass = "details_button left-align"
            ctrl.Text = "Request License Extension"
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "True")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2775, 138, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2913, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        <h1>Console Dashboard")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3012, 31, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnShowDashboard() As Button
            Dim ctrl As New Button()
            btnShowDashboard = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnShowDashboard"
            ctrl.CssClass = "details_button"
            ctrl.Text = "Show"
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3043, 125, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim ctrl As New LiteralControl("</h1>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3168, 15, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <b>Alert:</b><br/><br/>" & vbCrLf & "            <ul>" & vbCrLf & "               ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3299, 72, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblRemainingUsersWarning() As Label
            Dim ctrl As New Label()
            lblRemainingUsersWarning = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemainingUsersWarning"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3371, 66, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            </ul>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3437, 29, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlRemainingUsers() As Panel
            Dim ctrl As New Panel()
            pnlRemainingUsers = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlRemainingUsers"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert alert-error"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControllblRemainingUsersWarning())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3183, 295, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3478, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <b>Warnings:</b><br/><br/>" & vbCrLf & "            <ul>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3592, 76, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrUser() As Label
            Dim ctrl As New Label()
            lblErrUser = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrUser"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3668, 53, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3721, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrGroup() As Label
            Dim ctrl As New Label()
            lblErrGroup = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrGroup"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3739, 53, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            </ul>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3792, 29, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDashboardWarns() As Panel
            Dim ctrl As New Panel()
            pnlDashboardWarns = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDashboardWarns"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control23())
            parser.AddParsedSubObject(Me.__BuildControllblErrUser())
            parser.AddParsedSubObject(Me.__BuildControl__control24())
            parser.AddParsedSubObject(Me.__BuildControllblErrGroup())
            parser.AddParsedSubObject(Me.__BuildControl__control25())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3488, 345, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "        <div class=""widget-group"">" & vbCrLf &
                "            <div class='alert alert-info widget'>" & vbCrLf &
                "                <div class=""gray widget-header"">Active Users</div>" & vbCrLf &
                "                <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3833, 199, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveUsers() As Label
            Dim ctrl As New Label()
            lblActiveUsers = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveUsers"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4032, 47, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "            <div class='alert alert-info widget' >" & vbCrLf &
                "                <div class=""gray widget-header"">Active Groups</div>" & vbCrLf &
                "                <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4079, 191, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveGroups() As Label
            Dim ctrl As New Label()
            lblActiveGroups = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveGroups"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4270, 48, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "            <div class='alert alert-info widget' >" & vbCrLf &
                "                <div class=""gray widget-header"">Remaining Users</div>" & vbCrLf &
                "                <div class=""widget-value"" >")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4318, 194, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblRemainingUsers() As Label
            Dim ctrl As New Label()
            lblRemainingUsers = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemainingUsers"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4512, 50, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </div>" & vbCrLf &
                "        <hr align=""center"" />" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4562, 75, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4825, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <h1>GalraTro</h1>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4916, 45, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <b>Warnings:</b><br/><br/>" & vbCrLf & "                <ul>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5053, 88, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrMissedGSJob() As Label
            Dim ctrl As New Label()
            lblErrMissedGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrMissedGSJob"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5141, 59, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5200, 22, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErCountGSJob() As Label
            Dim ctrl As New Label()
            lblErCountGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErCountGSJob"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5222, 57, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5279, 22, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrGSJob() As Label
            Dim ctrl As New Label()
            lblErrGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrGSJob"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5301, 53, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5354, 22, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrRecentGSJob() As Label
            Dim ctrl As New Label()
            lblErrRecentGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrRecentGSJob"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5376, 59, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5435, 22, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrCurrentGSJob() As Label
            Dim ctrl As New Label()
            lblErrCurrentGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrCurrentGSJob"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5457, 60, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                </ul>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5517, 37, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlGs() As Panel
            Dim ctrl As New Panel()
            pnlGs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlGs"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control32())
            parser.AddParsedSubObject(Me.__BuildControllblErrMissedGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control33())
            parser.AddParsedSubObject(Me.__BuildControllblErCountGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control34())
            parser.AddParsedSubObject(Me.__BuildControllblErrGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control35())
            parser.AddParsedSubObject(Me.__BuildControllblErrRecentGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control36())
            parser.AddParsedSubObject(Me.__BuildControllblErrCurrentGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control37())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4961, 605, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "            <div class=""widget-group"">" & vbCrLf &
                "                <div class='alert alert-info widget'>" & vbCrLf &
                "                    <div class=""gray widget-header"">Active GS Jobs</div>" & vbCrLf &
                "                    <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5566, 217, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveGSJob() As Label
            Dim ctrl As New Label()
            lblActiveGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveGSJob"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5783, 47, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class='alert alert-info widget' >" & vbCrLf &
                "                    <div class=""gray widget-header"">Recently Run Jobs</div>" & vbCrLf &
                "                    <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5830, 211, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblRecentGSJob() As Label
            Dim ctrl As New Label()
            lblRecentGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRecentGSJob"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6041, 47, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            " & vbCrLf &
                "                <div class='alert alert-info widget' >" & vbCrLf &
                "                    <div class=""gray widget-header"">Currently Running Jobs</div>" & vbCrLf &
                "                    <div class=""widget-value"" >")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6088, 231, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCurrentGSJob() As Label
            Dim ctrl As New Label()
            lblCurrentGSJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCurrentGSJob"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6319, 48, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6367, 52, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <hr align=""center"" />" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6611, 45, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlGalraTro() As Panel
            Dim ctrl As New Panel()
            pnlGalraTro = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlGalraTro"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control31())
            parser.AddParsedSubObject(Me.__BuildControlpnlGs())
            parser.AddParsedSubObject(Me.__BuildControl__control38())
            parser.AddParsedSubObject(Me.__BuildControllblActiveGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control39())
            parser.AddParsedSubObject(Me.__BuildControllblRecentGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control40())
            parser.AddParsedSubObject(Me.__BuildControllblCurrentGSJob())
            parser.AddParsedSubObject(Me.__BuildControl__control41())
            parser.AddParsedSubObject(Me.__BuildControl__control42())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4835, 1833, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6668, 12, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            <h1>RoboForm</h1>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6761, 45, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <b>Warnings:</b><br/><br/>" & vbCrLf & "                <ul>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6898, 88, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblErrRFFile() As Label
            Dim ctrl As New Label()
            lblErrRFFile = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblErrRFFile"
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6986, 54, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                </ul>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7040, 37, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlRf() As Panel
            Dim ctrl As New Panel()
            pnlRf = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlRf"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            ctrl.CssClass = "alert"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control45())
            parser.AddParsedSubObject(Me.__BuildControllblErrRFFile())
            parser.AddParsedSubObject(Me.__BuildControl__control46())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6806, 283, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "            <div class=""widget-group"">" & vbCrLf &
                "                <div class='alert alert-info widget'>" & vbCrLf &
                "                    <div class=""gray widget-header"">Active RF Files</div>" & vbCrLf &
                "                    <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7089, 218, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveRFFile() As Label
            Dim ctrl As New Label()
            lblActiveRFFile = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveRFFile"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7307, 48, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class='alert alert-info widget' >" & vbCrLf &
                "                    <div class=""gray widget-header"">Currently Running Jobs</div>" & vbCrLf &
                "                    <div class=""widget-value"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7355, 216, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveRFJob() As Label
            Dim ctrl As New Label()
            lblActiveRFJob = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveRFJob"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7571, 47, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            " & vbCrLf &
                "                <div class='alert alert-info widget' >" & vbCrLf &
                "                    <div class=""gray widget-header"">Active RF Templates</div>" & vbCrLf &
                "                    <div class=""widget-value"" >")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7618, 231, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblActiveRFTemplate() As Label
            Dim ctrl As New Label()
            lblActiveRFTemplate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblActiveRFTemplate"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7849, 52, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim ctrl As New LiteralControl("</div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7901, 60, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlRoboForm() As Panel
            Dim ctrl As New Panel()
            pnlRoboForm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlRoboForm"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control44())
            parser.AddParsedSubObject(Me.__BuildControlpnlRf())
            parser.AddParsedSubObject(Me.__BuildControl__control47())
            parser.AddParsedSubObject(Me.__BuildControllblActiveRFFile())
            parser.AddParsedSubObject(Me.__BuildControl__control48())
            parser.AddParsedSubObject(Me.__BuildControllblActiveRFJob())
            parser.AddParsedSubObject(Me.__BuildControl__control49())
            parser.AddParsedSubObject(Me.__BuildControllblActiveRFTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control50())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6680, 1293, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7973, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDashboard() As Panel
            Dim ctrl As New Panel()
            pnlDashboard = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDashboard"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "False")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlbtnShowDashboard())
            parser.AddParsedSubObject(Me.__BuildControl__control19())
            parser.AddParsedSubObject(Me.__BuildControlpnlRemainingUsers())
            parser.AddParsedSubObject(Me.__BuildControl__control22())
            parser.AddParsedSubObject(Me.__BuildControlpnlDashboardWarns())
            parser.AddParsedSubObject(Me.__BuildControl__control26())
            parser.AddParsedSubObject(Me.__BuildControllblActiveUsers())
            parser.AddParsedSubObject(Me.__BuildControl__control27())
            parser.AddParsedSubObject(Me.__BuildControllblActiveGroups())
            parser.AddParsedSubObject(Me.__BuildControl__control28())
            parser.AddParsedSubObject(Me.__BuildControllblRemainingUsers())
            parser.AddParsedSubObject(Me.__BuildControl__control29())
            parser.AddParsedSubObject(Me.__BuildControl__control30())
            parser.AddParsedSubObject(Me.__BuildControlpnlGalraTro())
            parser.AddParsedSubObject(Me.__BuildControl__control43())
            parser.AddParsedSubObject(Me.__BuildControlpnlRoboForm())
            parser.AddParsedSubObject(Me.__BuildControl__control51())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2931, 5060, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "    <hr />" & vbCrLf &
                "    <p>If you have any suggestions or feedback, please <a href=""mailTo:console@helpdesk.example"">let us know</a>, so we can add it to an upcoming release.</p>" & vbCrLf)
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7991, 170, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControlvalAdmin())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControllblCompany())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControllblExpirationDate())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControllblActiveCAL())
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.__BuildControlpnlCommonAlerts())
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            parser.AddParsedSubObject(Me.__BuildControlpnlInfo())
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControlbtnSendLicData())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlpnlDashboard())
            parser.AddParsedSubObject(Me.__BuildControl__control52())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_admin_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2109423195
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
