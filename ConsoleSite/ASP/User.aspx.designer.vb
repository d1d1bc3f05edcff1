Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_user_aspx
        Inherits Global.Admin_User

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Admin/User.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/Admin/User.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/User.aspx.vb"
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
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    <style type=""text/css"">" & vbCrLf &
                "        .style2" & vbCrLf &
                "        {" & vbCrLf &
                "            height: 34px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style3" & vbCrLf &
                "        {" & vbCrLf &
                "            height: 47px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style4" & vbCrLf &
                "        {" & vbCrLf &
                "            height: 46px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style5" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 182px;" & vbCrLf &
                "        }" & vbCrLf &
                "    .style6" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 237px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style7" & vbCrLf &
                "    {" & vbCrLf &
                "        height: 47px;" & vbCrLf &
                "        width: 275px;" & vbCrLf &
                "    }" & vbCrLf &
                "        .style8" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 275px;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style>" & vbCrLf)
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 312, 498, True})
            Return __ctrl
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

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control2()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 901, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsmMain() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            smMain = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "smMain"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 907, 48, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 955, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1095, 1, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalUser() As CustomValidator
            Dim __ctrl As CustomValidator = New CustomValidator()
            valUser = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "valUser"
            __ctrl.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control5()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 961, 157, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1118, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim __ctrl As Label = New Label()
            lblInfo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblInfo"
            __ctrl.Text = ""
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1124, 66, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1190, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1250, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim __ctrl As BoundField = New BoundField()
            __ctrl.DataField = "UID"
            __ctrl.HeaderText = "User ID"
            __ctrl.SortExpression = "UID"
            __ctrl.ItemStyle.CssClass = "Hide"
            __ctrl.HeaderStyle.CssClass = "Hide"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim __ctrl As BoundField = New BoundField()
            __ctrl.DataField = "UserName"
            __ctrl.HeaderText = "User Name"
            __ctrl.SortExpression = "UserName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim __ctrl As BoundField = New BoundField()
            __ctrl.DataField = "DisplayName"
            __ctrl.HeaderText = "Display Name"
            __ctrl.SortExpression = "DisplayName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim __ctrl As BoundField = New BoundField()
            __ctrl.DataField = "Email"
            __ctrl.HeaderText = "Email"
            __ctrl.SortExpression = "Email"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control10())
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As PagerSettings)
            __ctrl.FirstPageImageUrl = "~/images/arrow_left.png"
            __ctrl.LastPageImageUrl = "~/images/arrow_right.png"
            __ctrl.Mode = PagerButtons.NextPreviousFirstLast
            __ctrl.NextPageImageUrl = "~/images/arrow-right.png"
            __ctrl.PreviousPageImageUrl = "~/images/arrow-left.png"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdList() As GridView
            Dim __ctrl As GridView = New GridView()
            grdList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "grdList"
            __ctrl.AllowPaging = True
            __ctrl.AllowSorting = True
            __ctrl.AutoGenerateSelectButton = True
            __ctrl.AutoGenerateColumns = False
            __ctrl.CssClass = "grid"
            __ctrl.ShowFooter = True
            Me.__BuildControl__control9(__ctrl.Columns)
            Me.__BuildControl__control14(__ctrl.PagerSettings)
            AddHandler __ctrl.RowDataBound, AddressOf Me.grdList_RowDataBound
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1260, 1045, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        Users per page:" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2305, 35, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "10"
            __ctrl.Value = "10"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "25"
            __ctrl.Value = "25"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "50"
            __ctrl.Value = "50"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control18())
            __ctrl.Add(Me.__BuildControl__control19())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlPageSize() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            ddlPageSize = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlPageSize"
            __ctrl.AutoPostBack = True
            Me.__BuildControl__control16(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2340, 253, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Users: ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2593, 54, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblCount() As Label
            Dim __ctrl As Label = New Label()
            lblCount = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblCount"
            __ctrl.Text = ""
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2647, 67, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2714, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNew() As Button
            Dim __ctrl As Button = New Button()
            btnNew = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnNew"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "New"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2724, 78, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2802, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSyncAll() As Button
            Dim __ctrl As Button = New Button()
            btnSyncAll = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnSyncAll"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Sync All Users"
            __ctrl.Visible = False
            __ctrl.Width = New Unit(113, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2812, 123, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <br />" & vbCrLf & "        Filter (User Name): ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2935, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterList() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            FilterList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterList"
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2981, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3041, 1, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterList() As Button
            Dim __ctrl As Button = New Button()
            btnFilterList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterList"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3042, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3130, 77, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlList() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlList = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlList"
            __ctrl.Visible = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control8()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlgrdList())
            __parser.AddParsedSubObject(Me.__BuildControl__control15())
            __parser.AddParsedSubObject(Me.__BuildControlddlPageSize())
            __parser.AddParsedSubObject(Me.__BuildControl__control20())
            __parser.AddParsedSubObject(Me.__BuildControllblCount())
            __parser.AddParsedSubObject(Me.__BuildControl__control21())
            __parser.AddParsedSubObject(Me.__BuildControlbtnNew())
            __parser.AddParsedSubObject(Me.__BuildControl__control22())
            __parser.AddParsedSubObject(Me.__BuildControlbtnSyncAll())
            __parser.AddParsedSubObject(Me.__BuildControl__control23())
            __parser.AddParsedSubObject(Me.__BuildControlFilterList())
            __parser.AddParsedSubObject(Me.__BuildControl__control24())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterList())
            __parser.AddParsedSubObject(Me.__BuildControl__control25())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1196, 2023, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3219, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <h1>Edit User Information: </h1>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3282, 52, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            A record already exists with this User Name. Would you like to Restore that record or Recreate a fresh user?" & vbCrLf &
                "            <br></br>" & vbCrLf &
                "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3410, 159, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRestore() As Button
            Dim __ctrl As Button = New Button()
            btnRestore = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRestore"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Restore"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3569, 86, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3655, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRecreate() As Button
            Dim __ctrl As Button = New Button()
            btnRecreate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRecreate"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Recreate"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3669, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3757, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDontGoToRecord() As Button
            Dim __ctrl As Button = New Button()
            btnDontGoToRecord = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnDontGoToRecord"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Nope."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3771, 91, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3862, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlUndelete() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlUndelete = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlUndelete"
            __ctrl.Visible = False
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control28()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlbtnRestore())
            __parser.AddParsedSubObject(Me.__BuildControl__control29())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRecreate())
            __parser.AddParsedSubObject(Me.__BuildControl__control30())
            __parser.AddParsedSubObject(Me.__BuildControlbtnDontGoToRecord())
            __parser.AddParsedSubObject(Me.__BuildControl__control31())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3334, 550, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3884, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalFields() As CustomValidator
            Dim __ctrl As CustomValidator = New CustomValidator()
            valFields = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "valFields"
            __ctrl.ErrorMessage = ""
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3894, 105, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <h1>Fields marked with * are required.</h1>" & vbCrLf & "        User Name: ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3999, 74, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblUserName() As Label
            Dim __ctrl As Label = New Label()
            lblUserName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblUserName"
            __ctrl.Text = ""
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4073, 70, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4143, 16, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4229, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""style8"">" & vbCrLf &
                "                                * Windows Account Name:" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4344, 284, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUID() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            UID = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "UID"
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4628, 55, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUserName() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            UserName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "UserName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4683, 44, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4727, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFDataPath() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            RFDataPath = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RFDataPath"
            __ctrl.Visible = False
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4761, 76, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""style8"">" & vbCrLf &
                "                                * Email (used for Console login):" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4837, 315, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlEMail() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            EMail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "EMail"
            __ctrl.Width = New Unit(250, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5152, 55, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5207, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalEmail() As CustomValidator
            Dim __ctrl As CustomValidator = New CustomValidator()
            valEmail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "valEmail"
            __ctrl.ControlToValidate = "EMail"
            __ctrl.CssClass = "error"
            __ctrl.Text = "*"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5241, 104, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(" " & vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""style7"">" & vbCrLf &
                "                                * Console / Sync Password:" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td class=""style3"">" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5345, 324, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlConsolePassword() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            ConsolePassword = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ConsolePassword"
            __ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5669, 71, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5740, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnChangeConsolePassword() As Button
            Dim __ctrl As Button = New Button()
            btnChangeConsolePassword = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnChangeConsolePassword"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Change"
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5774, 115, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5889, 88, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                * Confirm Password:" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6049, 220, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlConsolePasswordC() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            ConsolePasswordC = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ConsolePasswordC"
            __ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6269, 72, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6341, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqConsolePasswordConfirm() As CompareValidator
            Dim __ctrl As CompareValidator = New CompareValidator()
            reqConsolePasswordConfirm = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "reqConsolePasswordConfirm"
            __ctrl.ControlToCompare = "ConsolePasswordC"
            __ctrl.ControlToValidate = "ConsolePassword"
            __ctrl.Text = "Passwords do not match."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6375, 173, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6548, 88, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlConsolePasswordConfirm() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlConsolePasswordConfirm = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlConsolePasswordConfirm"
            __ctrl.Visible = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control44()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlConsolePasswordC())
            __parser.AddParsedSubObject(Me.__BuildControl__control45())
            __parser.AddParsedSubObject(Me.__BuildControlreqConsolePasswordConfirm())
            __parser.AddParsedSubObject(Me.__BuildControl__control46())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5977, 671, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl("    " & vbCrLf & "                        <tr>" & vbCrLf &
                "                            <td class=""style8"">" & vbCrLf &
                "                                Display Name:" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6648, 233, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDisplayName() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            DisplayName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DisplayName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6881, 47, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6928, 92, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    Everywhere Account:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7088, 244, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControleverywhereAccount() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            everywhereAccount = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "everywhereAccount"
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7332, 69, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7401, 100, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlEverywhereAccount() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlEverywhereAccount = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlEverywhereAccount"
            __ctrl.Visible = False
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control49()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControleverywhereAccount())
            __parser.AddParsedSubObject(Me.__BuildControl__control50())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7020, 493, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7513, 26, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    Master Password:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7591, 241, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFMasterPassword() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            RFMasterPassword = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RFMasterPassword"
            __ctrl.Enabled = False
            __ctrl.TextMode = TextBoxMode.Password
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7832, 102, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    RoboForm Status:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7934, 315, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRFSyncStatus() As Label
            Dim __ctrl As Label = New Label()
            RFSyncStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RFSyncStatus"
            __ctrl.CssClass = "normal"
            __ctrl.Font.Size = FontUnit.Small
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8249, 99, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8348, 100, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlRF() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlRF = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlRF"
            __ctrl.Visible = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control52()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlRFMasterPassword())
            __parser.AddParsedSubObject(Me.__BuildControl__control53())
            __parser.AddParsedSubObject(Me.__BuildControlRFSyncStatus())
            __parser.AddParsedSubObject(Me.__BuildControl__control54())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7539, 921, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8460, 26, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    GalraTro Status:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8538, 241, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGSPassword() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            GSPassword = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "GSPassword"
            __ctrl.Visible = False
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8779, 76, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8855, 38, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGSStatus() As Label
            Dim __ctrl As Label = New Label()
            GSStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "GSStatus"
            __ctrl.CssClass = "normal"
            __ctrl.Font.Size = FontUnit.Small
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8893, 95, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf &
                "                                    Would you like to Reset Authentication for this User?" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8988, 135, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnResetAuthentication() As Button
            Dim __ctrl As Button = New Button()
            btnResetAuthentication = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnResetAuthentication"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Reset"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9123, 96, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    Device (PC) Name:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9219, 316, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDeviceName() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            DeviceName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DeviceName"
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9535, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9595, 104, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            <tr>" & vbCrLf &
                "                                <td class=""style5"">" & vbCrLf &
                "                                    Authentication Type:" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9758, 260, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlAuthType() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            ddlAuthType = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlAuthType"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10018, 52, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10070, 104, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlAuthType() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlAuthType = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlAuthType"
            __ctrl.Visible = False
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control61()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlddlAuthType())
            __parser.AddParsedSubObject(Me.__BuildControl__control62())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9699, 487, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10186, 26, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlGS() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlGS = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlGS"
            __ctrl.Visible = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control56()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlGSPassword())
            __parser.AddParsedSubObject(Me.__BuildControl__control57())
            __parser.AddParsedSubObject(Me.__BuildControlGSStatus())
            __parser.AddParsedSubObject(Me.__BuildControl__control58())
            __parser.AddParsedSubObject(Me.__BuildControlbtnResetAuthentication())
            __parser.AddParsedSubObject(Me.__BuildControl__control59())
            __parser.AddParsedSubObject(Me.__BuildControlDeviceName())
            __parser.AddParsedSubObject(Me.__BuildControl__control60())
            __parser.AddParsedSubObject(Me.__BuildControlpnlAuthType())
            __parser.AddParsedSubObject(Me.__BuildControl__control63())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8486, 1738, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10224, 17, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & "            <tr>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & "            <td colspan=""2"" class=""style4"">" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10298, 92, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDeletedDate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            DeletedDate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DeletedDate"
            __ctrl.Visible = False
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10390, 77, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10467, 20, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLastConnectDate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            LastConnectDate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "LastConnectDate"
            __ctrl.Visible = False
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10487, 81, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            </td>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & "            </tr>" & vbCrLf &
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10568, 73, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlFuture() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlFuture = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlFuture"
            __ctrl.Visible = False
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control65()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlDeletedDate())
            __parser.AddParsedSubObject(Me.__BuildControl__control66())
            __parser.AddParsedSubObject(Me.__BuildControlLastConnectDate())
            __parser.AddParsedSubObject(Me.__BuildControl__control67())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10241, 412, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10653, 48, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control37()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlUID())
            __parser.AddParsedSubObject(Me.__BuildControlUserName())
            __parser.AddParsedSubObject(Me.__BuildControl__control38())
            __parser.AddParsedSubObject(Me.__BuildControlRFDataPath())
            __parser.AddParsedSubObject(Me.__BuildControl__control39())
            __parser.AddParsedSubObject(Me.__BuildControlEMail())
            __parser.AddParsedSubObject(Me.__BuildControl__control40())
            __parser.AddParsedSubObject(Me.__BuildControlvalEmail())
            __parser.AddParsedSubObject(Me.__BuildControl__control41())
            __parser.AddParsedSubObject(Me.__BuildControlConsolePassword())
            __parser.AddParsedSubObject(Me.__BuildControl__control42())
            __parser.AddParsedSubObject(Me.__BuildControlbtnChangeConsolePassword())
            __parser.AddParsedSubObject(Me.__BuildControl__control43())
            __parser.AddParsedSubObject(Me.__BuildControlpnlConsolePasswordConfirm())
            __parser.AddParsedSubObject(Me.__BuildControl__control47())
            __parser.AddParsedSubObject(Me.__BuildControlDisplayName())
            __parser.AddParsedSubObject(Me.__BuildControl__control48())
            __parser.AddParsedSubObject(Me.__BuildControlpnlEverywhereAccount())
            __parser.AddParsedSubObject(Me.__BuildControl__control51())
            __parser.AddParsedSubObject(Me.__BuildControlpnlRF())
            __parser.AddParsedSubObject(Me.__BuildControl__control55())
            __parser.AddParsedSubObject(Me.__BuildControlpnlGS())
            __parser.AddParsedSubObject(Me.__BuildControl__control64())
            __parser.AddParsedSubObject(Me.__BuildControlpnlFuture())
            __parser.AddParsedSubObject(Me.__BuildControl__control68())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGeneral() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabGeneral = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control36))
            __ctrl.ID = "tabGeneral"
            __ctrl.HeaderText = "General"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4243, 6505, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10748, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & "        <tr>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & "        <td colspan=""2"" class=""style4"">" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "        Groups (Filter):" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10860, 141, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterGroup() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            FilterGroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterGroup"
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11001, 61, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11062, 16, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterGroup() As Button
            Dim __ctrl As Button = New Button()
            btnFilterGroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterGroup"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11078, 89, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        </td>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & "        </tr>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & "        <tr>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & "        <td colspan=""2"" class=""style2"">" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "        ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11167, 119, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkGroup() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            chkGroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkGroup"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11286, 49, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        </td>" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & "        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11335, 87, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control70(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control71()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlFilterGroup())
            __parser.AddParsedSubObject(Me.__BuildControl__control72())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterGroup())
            __parser.AddParsedSubObject(Me.__BuildControl__control73())
            __parser.AddParsedSubObject(Me.__BuildControlchkGroup())
            __parser.AddParsedSubObject(Me.__BuildControl__control74())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGroup() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabGroup = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control70))
            __ctrl.ID = "tabGroup"
            __ctrl.HeaderText = "Groups"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10762, 707, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11469, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                RoboForm Files (Filter):" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11591, 197, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterFile() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            FilterFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterFile"
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11788, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11848, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterFile() As Button
            Dim __ctrl As Button = New Button()
            btnFilterFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterFile"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11882, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                <table>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            RoboForm Files:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11970, 473, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyRFFile() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstNotMyRFFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyRFFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12443, 102, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td align=""center"">" & vbCrLf &
                "                                            <br /><br /><br /><br />" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12545, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRFFileMoveRight() As Button
            Dim __ctrl As Button = New Button()
            btnRFFileMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRFFileMoveRight"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            __ctrl.ToolTip = "Assign the selected RoboForm Files to this user."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12769, 194, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12963, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRFFileMoveLeft() As Button
            Dim __ctrl As Button = New Button()
            btnRFFileMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRFFileMoveLeft"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected RoboForm Files from this user."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13009, 189, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            Assigned to User:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13198, 202, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyRFFile() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstMyRFFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyRFFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13400, 99, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control83() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </table>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13499, 246, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control77()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlFilterFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control78())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control79())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyRFFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control80())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRFFileMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control81())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRFFileMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control82())
            __parser.AddParsedSubObject(Me.__BuildControllstMyRFFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control83())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabRFFiles() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabRFFiles = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control76))
            __ctrl.ID = "tabRFFiles"
            __ctrl.HeaderText = "RoboForm Files"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11483, 2309, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13792, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                GalraTro Jobs (Filter):" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13912, 196, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterJob() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            FilterJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterJob"
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14108, 59, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14167, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterJob() As Button
            Dim __ctrl As Button = New Button()
            btnFilterJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterJob"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14201, 87, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                <table>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            Console Jobs:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14288, 471, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyGSJob() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstNotMyGSJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyGSJob"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14759, 101, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td align=""center"">" & vbCrLf &
                "                                            <br /><br /><br /><br />" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14860, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGSJobMoveRight() As Button
            Dim __ctrl As Button = New Button()
            btnGSJobMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnGSJobMoveRight"
            __ctrl.CssClass = "right"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            __ctrl.ToolTip = "Assign the selected GalraTro Jobs to this user."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15084, 209, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15293, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGSJobMoveLeft() As Button
            Dim __ctrl As Button = New Button()
            btnGSJobMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnGSJobMoveLeft"
            __ctrl.CssClass = "left"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected GalraTro Jobs from this user."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15339, 203, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            Assigned to User:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15542, 202, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyGSJob() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstMyGSJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyGSJob"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15744, 98, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </table>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15842, 246, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control85(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control86()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlFilterJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control87())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control88())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyGSJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control89())
            __parser.AddParsedSubObject(Me.__BuildControlbtnGSJobMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control90())
            __parser.AddParsedSubObject(Me.__BuildControlbtnGSJobMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control91())
            __parser.AddParsedSubObject(Me.__BuildControllstMyGSJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control92())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGSJobs() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabGSJobs = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control85))
            __ctrl.ID = "tabGSJobs"
            __ctrl.HeaderText = "GalraTro Jobs"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13806, 2329, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16135, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                File Collaboration (Filter):" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16271, 217, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterFC() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            FilterFC = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterFC"
            __ctrl.Width = New Unit(400, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16488, 58, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16546, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterFC() As Button
            Dim __ctrl As Button = New Button()
            btnFilterFC = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterFC"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16580, 86, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                <table>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            Console Files:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16666, 472, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyFCFile() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstNotMyFCFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyFCFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17138, 102, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td align=""center"">" & vbCrLf &
                "                                            <br /><br /><br /><br />" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17240, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFCFileMoveRight() As Button
            Dim __ctrl As Button = New Button()
            btnFCFileMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFCFileMoveRight"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            __ctrl.ToolTip = "Assign the selected Files to this User."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17464, 139, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17603, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFCFileMoveLeft() As Button
            Dim __ctrl As Button = New Button()
            btnFCFileMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFCFileMoveLeft"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected Files from this User."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17649, 134, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                        <td>" & vbCrLf &
                "                                            Assigned to User:" & vbCrLf &
                "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17783, 202, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyFCFile() As ListBox
            Dim __ctrl As ListBox = New ListBox()
            lstMyFCFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyFCFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350, UnitType.Pixel)
            __ctrl.Width = New Unit(350, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17985, 99, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </table>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18084, 246, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control94(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control95()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlFilterFC())
            __parser.AddParsedSubObject(Me.__BuildControl__control96())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterFC())
            __parser.AddParsedSubObject(Me.__BuildControl__control97())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyFCFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control98())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFCFileMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control99())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFCFileMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control100())
            __parser.AddParsedSubObject(Me.__BuildControllstMyFCFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control101())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabFileCollaboration() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabFileCollaboration = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control94))
            __ctrl.ID = "tabFileCollaboration"
            __ctrl.HeaderText = "File Collaboration"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16149, 2228, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18377, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                Administrative Rights :" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td colspan=""2"">" & vbCrLf &
                "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18497, 338, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAdminGroup() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            chkAdminGroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkAdminGroup"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18835, 54, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18889, 114, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control103(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control104()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlchkAdminGroup())
            __parser.AddParsedSubObject(Me.__BuildControl__control105())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabUserAdmin() As Global.AjaxControlToolkit.TabPanel
            Dim __ctrl As Global.AjaxControlToolkit.TabPanel = New Global.AjaxControlToolkit.TabPanel()
            tabUserAdmin = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control103))
            __ctrl.ID = "tabUserAdmin"
            __ctrl.HeaderText = "User Admin"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18391, 659, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19050, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltabContainer() As Global.AjaxControlToolkit.TabContainer
            Dim __ctrl As Global.AjaxControlToolkit.TabContainer = New Global.AjaxControlToolkit.TabContainer()
            tabContainer = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "tabContainer"
            __ctrl.ActiveTabIndex = 0
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control35()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControltabGeneral())
            __parser.AddParsedSubObject(Me.__BuildControl__control69())
            __parser.AddParsedSubObject(Me.__BuildControltabGroup())
            __parser.AddParsedSubObject(Me.__BuildControl__control75())
            __parser.AddParsedSubObject(Me.__BuildControltabRFFiles())
            __parser.AddParsedSubObject(Me.__BuildControl__control84())
            __parser.AddParsedSubObject(Me.__BuildControltabGSJobs())
            __parser.AddParsedSubObject(Me.__BuildControl__control93())
            __parser.AddParsedSubObject(Me.__BuildControltabFileCollaboration())
            __parser.AddParsedSubObject(Me.__BuildControl__control102())
            __parser.AddParsedSubObject(Me.__BuildControltabUserAdmin())
            __parser.AddParsedSubObject(Me.__BuildControl__control106())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4159, 14920, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <div class=""details_actions clear"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19079, 59, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim __ctrl As Button = New Button()
            btnSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnSave"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Save"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19138, 80, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19218, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As Button
            Dim __ctrl As Button = New Button()
            btnDelete = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnDelete"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Archive"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19232, 85, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19317, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSync() As Button
            Dim __ctrl As Button = New Button()
            btnSync = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnSync"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Sync"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19331, 80, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19411, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancel() As Button
            Dim __ctrl As Button = New Button()
            btnCancel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnCancel"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19425, 84, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19509, 22, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDetail() As Panel
            Dim __ctrl As Panel = New Panel()
            pnlDetail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlDetail"
            __ctrl.Visible = False
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control27()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlpnlUndelete())
            __parser.AddParsedSubObject(Me.__BuildControl__control32())
            __parser.AddParsedSubObject(Me.__BuildControlvalFields())
            __parser.AddParsedSubObject(Me.__BuildControl__control33())
            __parser.AddParsedSubObject(Me.__BuildControllblUserName())
            __parser.AddParsedSubObject(Me.__BuildControl__control34())
            __parser.AddParsedSubObject(Me.__BuildControltabContainer())
            __parser.AddParsedSubObject(Me.__BuildControl__control107())
            __parser.AddParsedSubObject(Me.__BuildControlbtnSave())
            __parser.AddParsedSubObject(Me.__BuildControl__control108())
            __parser.AddParsedSubObject(Me.__BuildControlbtnDelete())
            __parser.AddParsedSubObject(Me.__BuildControl__control109())
            __parser.AddParsedSubObject(Me.__BuildControlbtnSync())
            __parser.AddParsedSubObject(Me.__BuildControl__control110())
            __parser.AddParsedSubObject(Me.__BuildControlbtnCancel())
            __parser.AddParsedSubObject(Me.__BuildControl__control111())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3225, 16318, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf)
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19543, 2, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control3()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlsmMain())
            __parser.AddParsedSubObject(Me.__BuildControl__control4())
            __parser.AddParsedSubObject(Me.__BuildControlvalUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control6())
            __parser.AddParsedSubObject(Me.__BuildControllblInfo())
            __parser.AddParsedSubObject(Me.__BuildControl__control7())
            __parser.AddParsedSubObject(Me.__BuildControlpnlList())
            __parser.AddParsedSubObject(Me.__BuildControl__control26())
            __parser.AddParsedSubObject(Me.__BuildControlpnlDetail())
            __parser.AddParsedSubObject(Me.__BuildControl__control112())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_user_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
            Return -1993704027
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
