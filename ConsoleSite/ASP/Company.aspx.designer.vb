Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_company_aspx
        Inherits Global.Admin_Company

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Admin/Company.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/Company.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/Company.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    <style type=""text/css"">" & vbCrLf & "        .style1" & vbCrLf & "        {" & vbCrLf & "            height: 30px;" & vbCrLf & "        }" & vbCrLf & "        .style2" & vbCrLf & "        {" & vbCrLf & "            height: 45px;" & vbCrLf & "        }" & vbCrLf & "    </style>" & vbCrLf)
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 318, 177, True})
            Return ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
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

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.__BuildControl__control2())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 586, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsmMain() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.smMain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "smMain"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 592, 48, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 640, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 780, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalUser() As CustomValidator
            Dim ctrl As New CustomValidator()
            Me.valUser = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "valUser"
            ctrl.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim child As LiteralControl = Me.__BuildControl__control5()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 646, 157, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 803, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim ctrl As New Label()
            Me.lblInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblInfo"
            ctrl.Text = ""
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 809, 66, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As New LiteralControl("<br />" & vbCrLf & "    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 875, 12, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 957, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1064, 18, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1141, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFilePassword() As Label
            Dim ctrl As New Label()
            Me.lblFilePassword = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblFilePassword"
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1163, 66, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1229, 78, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRFFileName() As TextBox
            Dim ctrl As New TextBox()
            Me.txtRFFileName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRFFileName"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1307, 65, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1372, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpasswordField() As TextBox
            Dim ctrl As New TextBox()
            Me.passwordField = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "passwordField"
            ctrl.TextMode = TextBoxMode.Password
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1394, 83, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1477, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnConfirmPass() As Button
            Dim ctrl As New Button()
            Me.btnConfirmPass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnConfirmPass"
            ctrl.CssClass = "details_button"
            ctrl.Text = "Confirm"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1499, 90, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1589, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancelPass() As Button
            Dim ctrl As New Button()
            Me.btnCancelPass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCancelPass"
            ctrl.CssClass = "details_button"
            ctrl.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1611, 88, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    <hr />" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1699, 102, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlPassword() As Panel
            Dim ctrl As New Panel()
            Me.pnlPassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPassword"
            ctrl.Visible = False
            Dim first As LiteralControl = Me.__BuildControl__control11()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControllblFilePassword())
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            parser.AddParsedSubObject(Me.__BuildControltxtRFFileName())
            parser.AddParsedSubObject(Me.__BuildControl__control13())
            parser.AddParsedSubObject(Me.__BuildControlpasswordField())
            parser.AddParsedSubObject(Me.__BuildControl__control14())
            parser.AddParsedSubObject(Me.__BuildControlbtnConfirmPass())
            parser.AddParsedSubObject(Me.__BuildControl__control15())
            parser.AddParsedSubObject(Me.__BuildControlbtnCancelPass())
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1082, 731, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <table class=""details"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Company ID:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1813, 229, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCID() As TextBox
            Dim ctrl As New TextBox()
            Me.CID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CID"
            ctrl.Enabled = False
            ctrl.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2042, 75, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2117, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlRFAllowNoEnc() As DropDownList
            Dim ctrl As New DropDownList()
            Me.ddlRFAllowNoEnc = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ddlRFAllowNoEnc"
            ctrl.Enabled = False
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2147, 88, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Company Name:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2235, 248, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCompanyName() As TextBox
            Dim ctrl As New TextBox()
            Me.CompanyName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CompanyName"
            ctrl.Enabled = False
            ctrl.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2483, 97, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Active Directory Domain:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2580, 259, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDomainName() As TextBox
            Dim ctrl As New TextBox()
            Me.DomainName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DomainName"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2839, 46, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2885, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqDomainName() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqDomainName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDomainName"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Domain Name is required"
            ctrl.ControlToValidate = "DomainName"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2915, 160, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3075, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblDomainValid() As Label
            Dim ctrl As New Label()
            Me.lblDomainValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDomainValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3105, 86, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Time Zone:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            <table>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3191, 374, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlTimeZone() As DropDownList
            Dim ctrl As New DropDownList()
            Me.ddlTimeZone = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ddlTimeZone"
            ctrl.AutoPostBack = True
            ctrl.AppendDataBoundItems = True
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.ddlTimeZone_SelectedIndexChanged
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3565, 158, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim ctrl As New LiteralControl("<br />" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3723, 48, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblServerTime() As Label
            Dim ctrl As New Label()
            Me.lblServerTime = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblServerTime"
            ctrl.Font.Size = FontUnit.Small
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3771, 82, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim ctrl As New LiteralControl("<br />" & vbCrLf & "                                        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3853, 48, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblMyTime() As Label
            Dim ctrl As New Label()
            Me.lblMyTime = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblMyTime"
            ctrl.Font.Size = FontUnit.Small
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3901, 78, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Reporting Period (in Days):" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3979, 467, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDistArchive() As TextBox
            Dim ctrl As New TextBox()
            Me.DistArchive = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DistArchive"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4446, 47, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4493, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqDistArchive() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqDistArchive = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDistArchive"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Distribution Archive Days is required"
            ctrl.ControlToValidate = "DistArchive"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4523, 176, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4699, 80, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""style2"">" & vbCrLf & "                            Authentication Type:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""style2"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4838, 227, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlAuthType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.ddlAuthType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ddlAuthType"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 22px")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5065, 73, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5138, 80, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlAuthType() As Panel
            Dim ctrl As New Panel()
            Me.pnlAuthType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlAuthType"
            ctrl.Visible = False
            Dim first As LiteralControl = Me.__BuildControl__control29()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControlddlAuthType())
            parser.AddParsedSubObject(Me.__BuildControl__control30())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4779, 451, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5230, 40, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control10()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControlpnlPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlCID())
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlddlRFAllowNoEnc())
            parser.AddParsedSubObject(Me.__BuildControl__control19())
            parser.AddParsedSubObject(Me.__BuildControlCompanyName())
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControlDomainName())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            parser.AddParsedSubObject(Me.__BuildControlreqDomainName())
            parser.AddParsedSubObject(Me.__BuildControl__control22())
            parser.AddParsedSubObject(Me.__BuildControllblDomainValid())
            parser.AddParsedSubObject(Me.__BuildControl__control23())
            parser.AddParsedSubObject(Me.__BuildControlddlTimeZone())
            parser.AddParsedSubObject(Me.__BuildControl__control24())
            parser.AddParsedSubObject(Me.__BuildControllblServerTime())
            parser.AddParsedSubObject(Me.__BuildControl__control25())
            parser.AddParsedSubObject(Me.__BuildControllblMyTime())
            parser.AddParsedSubObject(Me.__BuildControl__control26())
            parser.AddParsedSubObject(Me.__BuildControlDistArchive())
            parser.AddParsedSubObject(Me.__BuildControl__control27())
            parser.AddParsedSubObject(Me.__BuildControlreqDistArchive())
            parser.AddParsedSubObject(Me.__BuildControl__control28())
            parser.AddParsedSubObject(Me.__BuildControlpnlAuthType())
            parser.AddParsedSubObject(Me.__BuildControl__control31())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGeneral() As AjaxControlToolkit.TabPanel
            Dim ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabGeneral = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            ctrl.ID = "tabGeneral"
            ctrl.HeaderText = "General"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 967, 4346, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5313, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <table class=""details"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""style1"">" & vbCrLf & "                            Public Key File:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""style1"">" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5422, 264, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFMPRPath() As TextBox
            Dim ctrl As New TextBox()
            Me.RFMPRPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RFMPRPath"
            ctrl.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
            ctrl.ReadOnly = True
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5686, 97, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5783, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUploadPUB() As FileUpload
            Dim ctrl As New FileUpload()
            Me.UploadPUB = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UploadPUB"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5813, 48, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5861, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqMPRPath() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqMPRPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqMPRPath"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "MPR Path is required"
            ctrl.ControlToValidate = "RFMPRPath"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5891, 153, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6044, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRFMPRPathValid() As Label
            Dim ctrl As New Label()
            Me.lblRFMPRPathValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRFMPRPathValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6074, 89, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Private Key File:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6163, 252, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFPVTPath() As TextBox
            Dim ctrl As New TextBox()
            Me.RFPVTPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RFPVTPath"
            ctrl.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
            ctrl.ReadOnly = True
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6415, 97, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6512, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUploadPVT() As FileUpload
            Dim ctrl As New FileUpload()
            Me.UploadPVT = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UploadPVT"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6542, 48, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6590, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqPVTPath() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqPVTPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqPVTPath"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Private Key File Path is required"
            ctrl.ControlToValidate = "RFPVTPath"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6620, 166, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6786, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRFPVTPathValid() As Label
            Dim ctrl As New Label()
            Me.lblRFPVTPathValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRFPVTPathValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6816, 89, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Private Key Password:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6905, 256, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFPVTPass() As TextBox
            Dim ctrl As New TextBox()
            Me.RFPVTPass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RFPVTPass"
            ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7161, 65, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7226, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqPVTPass() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqPVTPass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqPVTPass"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Private Key Password is required"
            ctrl.ControlToValidate = "RFPVTPass"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7256, 165, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7421, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRFPVTPassValid() As Label
            Dim ctrl As New Label()
            Me.lblRFPVTPassValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRFPVTPassValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7451, 89, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Path to Server Files:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7540, 256, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFServerFilePath() As TextBox
            Dim ctrl As New TextBox()
            Me.RFServerFilePath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RFServerFilePath"
            ctrl.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
            ctrl.ReadOnly = True
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7796, 104, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7900, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqServerFilePath() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqServerFilePath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqServerFilePath"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Server File Path is required"
            ctrl.ControlToValidate = "RFServerFilePath"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7930, 175, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8105, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRFServerFilePathValid() As Label
            Dim ctrl As New Label()
            Me.lblRFServerFilePathValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRFServerFilePathValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8135, 96, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Server Master Password:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8231, 258, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFServerMP() As TextBox
            Dim ctrl As New TextBox()
            Me.RFServerMP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RFServerMP"
            ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8489, 66, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8555, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqServerMP() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqServerMP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqServerMP"
            ctrl.Text = "*"
            ctrl.CssClass = "error"
            ctrl.ErrorMessage = "Server Master Password is required"
            ctrl.ControlToValidate = "RFServerMP"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8585, 169, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8754, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRFServerMPValid() As Label
            Dim ctrl As New Label()
            Me.lblRFServerMPValid = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRFServerMPValid"
            ctrl.Font.Size = FontUnit.XXSmall
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8784, 90, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Only Admins Overwrite Files:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8874, 263, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOverwriteFiles() As CheckBox
            Dim ctrl As New CheckBox()
            Me.OverwriteFiles = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "OverwriteFiles"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9137, 51, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9188, 205, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnValidate() As Button
            Dim ctrl As New Button()
            Me.btnValidate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnValidate"
            ctrl.Text = "Validate RoboForm Files"
            ctrl.CssClass = "details_button"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9393, 103, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9496, 98, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control34()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControlRFMPRPath())
            parser.AddParsedSubObject(Me.__BuildControl__control35())
            parser.AddParsedSubObject(Me.__BuildControlUploadPUB())
            parser.AddParsedSubObject(Me.__BuildControl__control36())
            parser.AddParsedSubObject(Me.__BuildControlreqMPRPath())
            parser.AddParsedSubObject(Me.__BuildControl__control37())
            parser.AddParsedSubObject(Me.__BuildControllblRFMPRPathValid())
            parser.AddParsedSubObject(Me.__BuildControl__control38())
            parser.AddParsedSubObject(Me.__BuildControlRFPVTPath())
            parser.AddParsedSubObject(Me.__BuildControl__control39())
            parser.AddParsedSubObject(Me.__BuildControlUploadPVT())
            parser.AddParsedSubObject(Me.__BuildControl__control40())
            parser.AddParsedSubObject(Me.__BuildControlreqPVTPath())
            parser.AddParsedSubObject(Me.__BuildControl__control41())
            parser.AddParsedSubObject(Me.__BuildControllblRFPVTPathValid())
            parser.AddParsedSubObject(Me.__BuildControl__control42())
            parser.AddParsedSubObject(Me.__BuildControlRFPVTPass())
            parser.AddParsedSubObject(Me.__BuildControl__control43())
            parser.AddParsedSubObject(Me.__BuildControlreqPVTPass())
            parser.AddParsedSubObject(Me.__BuildControl__control44())
            parser.AddParsedSubObject(Me.__BuildControllblRFPVTPassValid())
            parser.AddParsedSubObject(Me.__BuildControl__control45())
            parser.AddParsedSubObject(Me.__BuildControlRFServerFilePath())
            parser.AddParsedSubObject(Me.__BuildControl__control46())
            parser.AddParsedSubObject(Me.__BuildControlreqServerFilePath())
            parser.AddParsedSubObject(Me.__BuildControl__control47())
            parser.AddParsedSubObject(Me.__BuildControllblRFServerFilePathValid())
            parser.AddParsedSubObject(Me.__BuildControl__control48())
            parser.AddParsedSubObject(Me.__BuildControlRFServerMP())
            parser.AddParsedSubObject(Me.__BuildControl__control49())
            parser.AddParsedSubObject(Me.__BuildControlreqServerMP())
            parser.AddParsedSubObject(Me.__BuildControl__control50())
            parser.AddParsedSubObject(Me.__BuildControllblRFServerMPValid())
            parser.AddParsedSubObject(Me.__BuildControl__control51())
            parser.AddParsedSubObject(Me.__BuildControlOverwriteFiles())
            parser.AddParsedSubObject(Me.__BuildControl__control52())
            parser.AddParsedSubObject(Me.__BuildControlbtnValidate())
            parser.AddParsedSubObject(Me.__BuildControl__control53())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabRoboForm() As AjaxControlToolkit.TabPanel
            Dim ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabRoboForm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33))
            ctrl.ID = "tabRoboForm"
            ctrl.HeaderText = "RoboForm"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5323, 4314, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9637, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <table class=""details"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Validate Device Name during Authentication:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9746, 261, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCheckDeviceName() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkCheckDeviceName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkCheckDeviceName"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10007, 55, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Send Confirmation Email during First Authentication:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10062, 287, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSendEmail() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkSendEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSendEmail"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10349, 49, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10398, 98, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control56()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControlchkCheckDeviceName())
            parser.AddParsedSubObject(Me.__BuildControl__control57())
            parser.AddParsedSubObject(Me.__BuildControlchkSendEmail())
            parser.AddParsedSubObject(Me.__BuildControl__control58())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGalraTro() As AjaxControlToolkit.TabPanel
            Dim ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabGalraTro = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control55))
            ctrl.ID = "tabGalraTro"
            ctrl.HeaderText = "GalraTro"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9647, 892, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10539, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <table class=""details"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Command Line:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10667, 231, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFCCommand() As TextBox
            Dim ctrl As New TextBox()
            Me.txtFCCommand = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFCCommand"
            ctrl.Width = New Unit(550.0R, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Height = New Unit(100.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10898, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Number of Retries:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10996, 253, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNumRetry() As TextBox
            Dim ctrl As New TextBox()
            Me.txtNumRetry = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNumRetry"
            ctrl.Width = New Unit(20.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11249, 60, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Backup Count:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11309, 248, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBackupCount() As TextBox
            Dim ctrl As New TextBox()
            Me.txtBackupCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBackupCount"
            ctrl.Width = New Unit(20.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11557, 63, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11620, 98, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control61()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControltxtFCCommand())
            parser.AddParsedSubObject(Me.__BuildControl__control62())
            parser.AddParsedSubObject(Me.__BuildControltxtNumRetry())
            parser.AddParsedSubObject(Me.__BuildControl__control63())
            parser.AddParsedSubObject(Me.__BuildControltxtBackupCount())
            parser.AddParsedSubObject(Me.__BuildControl__control64())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabFileCollaboration() As AjaxControlToolkit.TabPanel
            Dim ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabFileCollaboration = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control60))
            ctrl.ID = "tabFileCollaboration"
            ctrl.HeaderText = "File Collaboration"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10549, 1212, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11761, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <table class=""details"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            <h1>Active Directory Authentication</h1>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Connection String:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11892, 432, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtConnectionString() As TextBox
            Dim ctrl As New TextBox()
            Me.txtConnectionString = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtConnectionString"
            ctrl.Enabled = False
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12324, 85, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            User Name:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12409, 245, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtConnectionUserName() As TextBox
            Dim ctrl As New TextBox()
            Me.txtConnectionUserName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtConnectionUserName"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12654, 57, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            Dim ctrl As New LiteralControl(" UserName@Domain (ex. wgates@microsoft)" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Password:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12711, 283, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtConnectionPassword() As TextBox
            Dim ctrl As New TextBox()
            Me.txtConnectionPassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtConnectionPassword"
            ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12994, 77, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" align=""center"">" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13071, 171, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnTestAD() As Button
            Dim ctrl As New Button()
            Me.btnTestAD = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnTestAD"
            ctrl.Text = "Test Active Directory"
            ctrl.CssClass = "details_button"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13242, 100, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As LiteralControl
            Dim ctrl As New LiteralControl(" ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13342, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTestAD() As Label
            Dim ctrl As New Label()
            Me.lblTestAD = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTestAD"
            ctrl.Text = ""
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13343, 68, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            <hr style=""width:80%"" />" & vbCrLf & "                            <h1>Send Email</h1>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            SMTP Host:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13411, 474, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSMTPHost() As TextBox
            Dim ctrl As New TextBox()
            Me.txtSMTPHost = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSMTPHost"
            ctrl.Enabled = False
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13885, 77, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            Email:" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13962, 241, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As TextBox
            Dim ctrl As New TextBox()
            Me.txtEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14203, 58, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" align=""center"">" & vbCrLf & "                            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14261, 171, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSendEmail() As Button
            Dim ctrl As New Button()
            Me.btnSendEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSendEmail"
            ctrl.Text = "Test Email"
            ctrl.CssClass = "details_button"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14432, 92, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As LiteralControl
            Dim ctrl As New LiteralControl(" ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14524, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblSendEmail() As Label
            Dim ctrl As New Label()
            Me.lblSendEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblSendEmail"
            ctrl.Text = ""
            ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14525, 71, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14596, 98, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control67()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControltxtConnectionString())
            parser.AddParsedSubObject(Me.__BuildControl__control68())
            parser.AddParsedSubObject(Me.__BuildControltxtConnectionUserName())
            parser.AddParsedSubObject(Me.__BuildControl__control69())
            parser.AddParsedSubObject(Me.__BuildControltxtConnectionPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control70())
            parser.AddParsedSubObject(Me.__BuildControlbtnTestAD())
            parser.AddParsedSubObject(Me.__BuildControl__control71())
            parser.AddParsedSubObject(Me.__BuildControllblTestAD())
            parser.AddParsedSubObject(Me.__BuildControl__control72())
            parser.AddParsedSubObject(Me.__BuildControltxtSMTPHost())
            parser.AddParsedSubObject(Me.__BuildControl__control73())
            parser.AddParsedSubObject(Me.__BuildControltxtEmail())
            parser.AddParsedSubObject(Me.__BuildControl__control74())
            parser.AddParsedSubObject(Me.__BuildControlbtnSendEmail())
            parser.AddParsedSubObject(Me.__BuildControl__control75())
            parser.AddParsedSubObject(Me.__BuildControllblSendEmail())
            parser.AddParsedSubObject(Me.__BuildControl__control76())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabTestSettings() As AjaxControlToolkit.TabPanel
            Dim ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabTestSettings = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control66))
            ctrl.ID = "tabTestSettings"
            ctrl.HeaderText = "Test Server Authentication"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11771, 2966, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14737, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltabContainer() As AjaxControlToolkit.TabContainer
            Dim ctrl As New AjaxControlToolkit.TabContainer()
            Me.tabContainer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "tabContainer"
            ctrl.ActiveTabIndex = 0
            Dim first As LiteralControl = Me.__BuildControl__control8()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControltabGeneral())
            parser.AddParsedSubObject(Me.__BuildControl__control32())
            parser.AddParsedSubObject(Me.__BuildControltabRoboForm())
            parser.AddParsedSubObject(Me.__BuildControl__control54())
            parser.AddParsedSubObject(Me.__BuildControltabGalraTro())
            parser.AddParsedSubObject(Me.__BuildControl__control59())
            parser.AddParsedSubObject(Me.__BuildControltabFileCollaboration())
            parser.AddParsedSubObject(Me.__BuildControl__control65())
            parser.AddParsedSubObject(Me.__BuildControltabTestSettings())
            parser.AddParsedSubObject(Me.__BuildControl__control77())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 887, 13875, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    <div class=""details_actions clear"">" & vbCrLf & "        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14762, 51, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "details_button"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14813, 104, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14917, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancel() As Button
            Dim ctrl As New Button()
            Me.btnCancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCancel"
            ctrl.Text = "Cancel"
            ctrl.CssClass = "details_button"
            ctrl.CausesValidation = False
            AddHandler ctrl.Click, AddressOf Me.btnCancel_Click
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14927, 135, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
            ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15062, 14, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim first As LiteralControl = Me.__BuildControl__control3()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(first)
            parser.AddParsedSubObject(Me.__BuildControlsmMain())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControlvalUser())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControllblInfo())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControltabContainer())
            parser.AddParsedSubObject(Me.__BuildControl__control78())
            parser.AddParsedSubObject(Me.__BuildControlbtnSave())
            parser.AddParsedSubObject(Me.__BuildControl__control79())
            parser.AddParsedSubObject(Me.__BuildControlbtnCancel())
            parser.AddParsedSubObject(Me.__BuildControl__control80())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_company_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -86742867
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
