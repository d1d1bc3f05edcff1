Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for ~/Admin/Group.aspx, derived from Admin_Group. It builds the whole control
    ''' tree in code: a group list with paging and filtering, a detail panel for one group, and four
    ''' tabs of paired lists for assignments.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_group_aspx
        Inherits Global.Admin_Group

        ''' <summary>
        ''' Shared by all requests in the application domain. The first instance builds the
        ''' dependency list and every later instance reuses it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds whatever GetWrappedFileDependencies returns for this page's four source files. The
        ''' constructor writes it once, and every instance reads it in FrameworkInitialize. The
        ''' constructor always runs before FrameworkInitialize on the same instance, so the value is
        ''' in place by the time it is read.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Looked up once, when the type is first used. If the trace helper can't be found, the
        ''' field stays Nothing and every __PageInspector_SetTraceData call does nothing, so the
        ''' page behaves the same either way.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        ''' <summary>
        ''' A new page instance is created for each request, so this constructor runs on every
        ''' request. Only the block guarded by __initialized does one-time work; the path and the
        ''' timeout below are set again each time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' Admin_Group's constructor runs first, so any value it gives AppRelativeVirtualPath
            ' or Server.ScriptTimeout is replaced by the assignments that follow.
            MyBase.New()
            ' Set first, so relative URLs on this page resolve against the ~/Admin folder.
            Me.AppRelativeVirtualPath = "~/Admin/Group.aspx"
            ' The shared flag is read without a lock. If two requests arrive together before it is
            ' set, both enter this block, and each builds and stores a list from the same four
            ' paths. The later store replaces the earlier one.
            If Not __initialized Then
                ' An upper bound of 3 gives four slots, 0 to 3, so adding a file means raising the
                ' bound as well. A change to any listed file, including the master page and its
                ' code file, invalidates this page.
                Dim dependencies(3) As String
                ' Each path starts with ~, so it resolves against the application root and not
                ' against the ~/Admin folder this page lives in. Only the upper bound of the array
                ' limits how many entries fit.
                dependencies(0) = "~/Admin/Group.aspx"
                dependencies(1) = "~/JALVIRIOConsole.master"
                dependencies(2) = "~/JALVIRIOConsole.master.vb"
                dependencies(3) = "~/Admin/Group.aspx.vb"
                ' The wrapped form is built once here and then passed to
                ' AddWrappedFileDependencies on every request, so the four strings are converted
                ' only on the first successful construction.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after the wrapped list is stored. If building the list
                ' throws, the next request tries again.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, and this line runs on every construction, so every
            ' request gets it. 30,000,000 seconds is about 347 days (30,000,000 / 86,400 ≈ 347.2),
            ' so in effect there is no limit. The setting is honoured only when debug compilation
            ' is off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off event wiring by method name, so a method named like Page_Load
        ''' is not called just because of its name. Every handler must be attached explicitly, as
        ''' RowDataBound is in the grid builder.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builders named __BuildControl__controlN return unnamed literals that hold the static
        ''' markup between server controls. They set no ID and no page field, so page code can reach
        ''' them only by their position in a parent's Controls collection.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' A LiteralControl keeps its text in a plain field and not in view state, so
            ' whitespace and static HTML like this add nothing to the view state sent to the
            ' browser.
            Dim __ctrl As New LiteralControl(vbCrLf)
            ' Setting TemplateControl ties the literal to this page. Some literal builders set it
            ' and others do not, but for plain text the rendered output is the same either way.
            __ctrl.TemplateControl = Me
            ' Every builder ends with this call, after all of the control's properties are set.
            ' The page never reads the array back, so its values have no effect on rendering or on
            ' any other builder.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 314, 2, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Called once, from the shared field initializer, before any instance exists.
        ''' "SetTraceData" is the only name ever passed in, and the result is never looked up again
        ''' while the type stays loaded.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            ' With throwOnError False, a missing assembly or type returns Nothing instead of
            ' stopping the page from loading. The second False keeps the type-name match
            ' case-sensitive.
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            ' When the helper assembly can't be loaded, Type.GetType returns Nothing here instead
            ' of throwing, and the whole trace mechanism turns into a no-op for the life of the
            ' application domain.
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing if the helper type has no public method of that name.
                ' The Nothing check in __PageInspector_SetTraceData covers that case too.
                Return helperType.GetMethod(helperName)
            Else
                ' Returning Nothing is the normal outcome wherever the helper is absent. Every
                ' later trace call then stops at the Nothing check and adds only one comparison
                ' per built control.
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Passes trace data to the helper when it exists. The array is forwarded unchanged, and
        ''' its contents matter only to the helper.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            ' Checked on every call, because the shared field is set only once and can't change
            ' afterwards. A helper that is missing at type load stays missing until the
            ' application domain restarts.
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing, so the helper method must be Shared. An exception thrown
                ' inside it comes back wrapped in TargetInvocationException and aborts building
                ' the control tree.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Registered for cphHead in __BuildControlTree. It runs when the master page instantiates
        ''' that placeholder's content, and __ctrl is the container the master supplies, not the
        ''' page itself.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            ' The cast exposes AddParsedSubObject, which adds a child the same way parsed markup
            ' would. For ordinary containers this appends to Controls in call order, so the order
            ' of the calls below is the render order.
            Dim __parser As IParserAccessor = __ctrl
            ' The only content for cphHead is a line break.
            __parser.AddParsedSubObject(Me.__BuildControl__control2())
        End Sub

        ''' <summary>
        ''' Whitespace that opens cphMain's content, placed before the ScriptManager.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 407, 6, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the single ScriptManager. Only the ID is set and no skin is applied, so it keeps
        ''' every default, including partial rendering being enabled for UpdatePanel-style requests.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlsmMain() As ScriptManager
            Dim __ctrl As New ScriptManager()
            ' smMain is declared on Admin_Group. Every named builder assigns its field first, so
            ' the field and the control in the tree are the same object. Code that reads the field
            ' before this builder runs sees Nothing.
            Me.smMain = __ctrl
            __ctrl.TemplateControl = Me
            ' With no ID, the control would get an automatic one, and a lookup such as
            ' FindControl("smMain") would fail. Every named control below sets its ID for the same
            ' reason.
            __ctrl.ID = "smMain"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 413, 48, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 461, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            ' Added to the validator as parsed content, this literal becomes its Text. The
            ' asterisk is what shows inline; ErrorMessage is the longer text meant for a summary.
            Dim __ctrl As New LiteralControl("*")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 601, 1, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlvalUser() As CustomValidator
            ' No ControlToValidate is set, so this validator is not tied to any input and takes
            ' part in every validation pass. This builder attaches no ServerValidate handler.
            Dim __ctrl As New CustomValidator()
            Me.valUser = __ctrl
            __ctrl.TemplateControl = Me
            ' The style sheet skin is applied before the ID and other properties are set, so every
            ' explicit value assigned afterwards overrides the skin. Every builder below keeps
            ' this order. Moving ApplyStyleSheetSkin after the assignments would let the skin
            ' override them.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "valUser"
            ' With no ServerValidate handler, each validation pass leaves this validator valid.
            ' The message shows only if page code sets IsValid to False after validation has run.
            __ctrl.ErrorMessage = "There has been an unexpected error with the Valrabex Management Console."
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control5())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 467, 157, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 624, 6, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The label sits outside both panels, as valUser does, so a message in it shows whether
        ''' the list or the detail view is visible.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim __ctrl As New Label()
            Me.lblInfo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblInfo"
            ' Text is set here before view state tracking starts, so this empty value is not
            ' saved. A message that page code sets later is tracked and comes back on the next
            ' postback unless the code clears it.
            __ctrl.Text = ""
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 630, 66, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 696, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 756, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim __ctrl As New BoundField()
            ' GID is hidden with the CssClass "Hide" on both item and header rather than Visible =
            ' False. A field with Visible = False is not rendered and its cell text is not kept
            ' across postbacks. Hidden this way, the value stays in the cell and is still sent to
            ' the browser.
            __ctrl.DataField = "GID"
            ' The header text is hidden along with the header cell by the Hide class, but it still
            ' renders into the page source.
            __ctrl.HeaderText = "Group ID"
            ' SortExpression is the string passed to the Sorting event. Here it equals DataField,
            ' so the column name arrives as the sort key.
            __ctrl.SortExpression = "GID"
            ' The column is hidden only if a style sheet loaded by the page defines a Hide rule.
            ' Without one, cell 1 shows the raw GID to the user.
            __ctrl.ItemStyle.CssClass = "Hide"
            __ctrl.HeaderStyle.CssClass = "Hide"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim __ctrl As New BoundField()
            ' BoundField HTML-encodes values by default. A group name with markup characters
            ' therefore shows as text, and a row cell's Text holds the encoded form, for example
            ' "&amp;" for "&", which code reading Cells(2).Text must decode.
            __ctrl.DataField = "GroupName"
            __ctrl.HeaderText = "Group Name"
            __ctrl.SortExpression = "GroupName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim __ctrl As New BoundField()
            ' When Description is null or empty, the bound cell's Text becomes "&nbsp;" rather
            ' than an empty string. Code that copies Cells(3).Text into the Description box would
            ' carry that entity over unless it checks for it.
            __ctrl.DataField = "Description"
            __ctrl.HeaderText = "Description"
            __ctrl.SortExpression = "Description"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills grdList.Columns with the grid's own collection passed in, so this routine holds no
        ''' reference to the grid. Each call adds three new field objects, and it is called once for
        ''' each grid built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(__ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control10())
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control12())
        End Sub

        ''' <summary>
        ''' Configures the pager only. The grid shows the pager row only when the bound data spans
        ''' more than one page, so 10 rows or fewer at a page size of 10 show no arrows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(__ctrl As PagerSettings)
            ' The ~ paths are resolved against the application root when rendered, so the images
            ' load the same from ~/Admin as from any other folder.
            __ctrl.FirstPageImageUrl = "~/images/arrow_left.png"
            __ctrl.LastPageImageUrl = "~/images/arrow_right.png"
            ' Only first, previous, next and last links are shown, with no page numbers. Because
            ' image URLs are set, the images replace the link text. First and Last use
            ' arrow_left.png and arrow_right.png, while Previous and Next use arrow-left.png and
            ' arrow-right.png, so these are four separate files.
            __ctrl.Mode = PagerButtons.NextPreviousFirstLast
            __ctrl.NextPageImageUrl = "~/images/arrow-right.png"
            __ctrl.PreviousPageImageUrl = "~/images/arrow-left.png"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdList() As GridView
            Dim __ctrl As New GridView()
            Me.grdList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "grdList"
            ' Paging and sorting are on, but no data source control is bound through DataSourceID.
            ' The grid therefore raises PageIndexChanging and Sorting and throws if nothing
            ' handles them. This builder attaches only RowDataBound.
            __ctrl.AllowPaging = True
            ' Without a data source control, the grid does not reorder rows on its own. A Sorting
            ' handler must bind the data again, sorted by the SortExpression of the clicked
            ' header, or the click changes nothing.
            __ctrl.AllowSorting = True
            ' The select button adds a command column at the front, so each row's cells are 0
            ' select link, 1 GID, 2 GroupName, 3 Description. Adding or reordering columns shifts
            ' every index used to read a row.
            __ctrl.AutoGenerateSelectButton = True
            ' Only the three declared fields appear, and extra columns in the bound data are
            ' ignored. If the data lacks GID, GroupName or Description, binding throws, because
            ' each BoundField looks its field up by name.
            __ctrl.AutoGenerateColumns = False
            ' A DropDownList selects its first item by default, and that item is "10", so on a
            ' fresh request the grid and ddlPageSize agree. Example: 23 groups make 3 pages at 10
            ' per page and 1 page at 25 or 50.
            __ctrl.PageSize = 10
            __ctrl.CssClass = "grid"
            ' With the footer shown, RowDataBound also fires for the header and footer rows. The
            ' handler must check RowType before reading data cells or DataItem.
            __ctrl.ShowFooter = True
            Me.__BuildControl__control9(__ctrl.Columns)
            Me.__BuildControl__control13(__ctrl.PagerSettings)
            ' Attached while the grid is being built, before it joins the panel, so the handler is
            ' in place before any DataBind call.
            AddHandler __ctrl.RowDataBound, AddressOf Me.grdList_RowDataBound
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 766, 965, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        Groups per page:" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1731, 36, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Each ListItem builder returns a new item. __BuildControl__control15 adds them in order,
        ''' so index 0 is 10, index 1 is 25 and index 2 is 50.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim __ctrl As New ListItem()
            ' Text and Value hold the same digits, so the selected Value parses straight to a page
            ' size. The three values are 10, 25 and 50.
            __ctrl.Text = "10"
            __ctrl.Value = "10"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = "25"
            __ctrl.Value = "25"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Text = "50"
            __ctrl.Value = "50"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control16())
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control18())
        End Sub

        ''' <summary>
        ''' The page-size picker. Choosing 25 posts back at once, and page code must copy the value
        ''' into grdList.PageSize and bind again for the grid to change.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlddlPageSize() As DropDownList
            Dim __ctrl As New DropDownList()
            Me.ddlPageSize = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlPageSize"
            ' Changing the page size posts back at once. This builder attaches no
            ' SelectedIndexChanged handler.
            __ctrl.AutoPostBack = True
            ' The items are created anew on every request. On postback the posted value selects
            ' the matching item, so the three values must stay the same between requests or the
            ' user's choice falls back to "10".
            Me.__BuildControl__control15(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1767, 253, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            ' Five &nbsp; entities add fixed spacing after the page-size picker, and the caption
            ' is followed directly by lblCount, which holds the number.
            Dim __ctrl As New LiteralControl(vbCrLf & "        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Groups: ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2020, 55, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Empty on every fresh request and filled by page code. As with lblInfo, a value set after
        ''' the tree is built is kept in view state across postbacks.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblCount() As Label
            Dim __ctrl As New Label()
            Me.lblCount = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblCount"
            __ctrl.Text = ""
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2075, 67, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2142, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' This builder attaches no Click handler, unlike grdList, which gets RowDataBound. With
        ''' auto events off, a handler for this button must be connected explicitly for the click to
        ''' do anything.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNew() As Button
            Dim __ctrl As New Button()
            Me.btnNew = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnNew"
            ' details_button is the shared class for New, every Filter button, the undelete
            ' buttons, Save, Archive and Cancel. None of the arrow buttons in the tabs uses it.
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "New"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2152, 78, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            ' The <br /> starts a new line, so the filter row sits below the page-size picker, the
            ' count and the New button.
            Dim __ctrl As New LiteralControl(vbCrLf & "        <br />" & vbCrLf & "        Filter (Group Name): ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2230, 47, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The filter box for the group list. Its text posts back with any button press, but only a
        ''' handler for btnFilterList decides whether and how the text is applied.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterList() As TextBox
            Dim __ctrl As New TextBox()
            Me.FilterList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterList"
            ' 400.0R is a Double, and with UnitType.Pixel it renders as a 400px width. The filter
            ' boxes in all four tabs use the same width.
            __ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2277, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim __ctrl As New LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2337, 1, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Filtering runs only on postback from this button and not as the user types. Pressing
        ''' Enter in FilterList submits the form too, but which button the browser treats as clicked
        ''' depends on the browser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterList() As Button
            Dim __ctrl As New Button()
            Me.btnFilterList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterList"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2338, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            ' Tells users that % works as a wildcard in the filter text. Each tab's filter shows
            ' the same hint.
            Dim __ctrl As New LiteralControl(vbCrLf & "        <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2426, 77, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The list view. It holds the grid, the page-size picker, the count, the New button and
        ''' the group filter, in that order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlList() As Panel
            Dim __ctrl As New Panel()
            Me.pnlList = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlList"
            ' The list panel starts visible and pnlDetail starts hidden, so a first request shows
            ' the grid. Switching views means flipping these two Visible flags.
            __ctrl.Visible = True
            Dim __parser As IParserAccessor = __ctrl
            ' Literals and controls alternate, so pnlList.Controls holds all 13 children, the
            ' literals included. Any lookup by index must count them; grdList is at index 1, not
            ' 0.
            __parser.AddParsedSubObject(Me.__BuildControl__control8())
            __parser.AddParsedSubObject(Me.__BuildControlgrdList())
            __parser.AddParsedSubObject(Me.__BuildControl__control14())
            __parser.AddParsedSubObject(Me.__BuildControlddlPageSize())
            __parser.AddParsedSubObject(Me.__BuildControl__control19())
            __parser.AddParsedSubObject(Me.__BuildControllblCount())
            __parser.AddParsedSubObject(Me.__BuildControl__control20())
            __parser.AddParsedSubObject(Me.__BuildControlbtnNew())
            __parser.AddParsedSubObject(Me.__BuildControl__control21())
            __parser.AddParsedSubObject(Me.__BuildControlFilterList())
            __parser.AddParsedSubObject(Me.__BuildControl__control22())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterList())
            __parser.AddParsedSubObject(Me.__BuildControl__control23())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 702, 1813, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "    ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2515, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        <h1>Edit Group Information: </h1>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2578, 53, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            A record already exists with this Group Name. Would you like to Restore that Group?" & vbCrLf & "            <br>" & vbCrLf & "            <br></br>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2707, 152, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Lives inside pnlUndelete, so it renders and can be clicked only while both pnlDetail and
        ''' pnlUndelete are visible.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRestore() As Button
            Dim __ctrl As New Button()
            Me.btnRestore = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRestore"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Restore"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2859, 86, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2945, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRecreate() As Button
            Dim __ctrl As New Button()
            Me.btnRecreate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRecreate"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Recreate"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2959, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3047, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Its text, Cancel, is the same as btnCancel's, but it is a separate control with its own
        ''' ID and field. The two are told apart by the field or the sender, never by the text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDontGoToRecord() As Button
            Dim __ctrl As New Button()
            Me.btnDontGoToRecord = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnDontGoToRecord"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3061, 92, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            </br>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3153, 29, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlUndelete() As Panel
            Dim __ctrl As New Panel()
            Me.pnlUndelete = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlUndelete"
            ' Hidden until needed. It holds the prompt shown when a Group Name already exists on
            ' an archived record, with Restore, Recreate and Cancel buttons. It sits inside
            ' pnlDetail, so it shows only while pnlDetail is visible as well.
            __ctrl.Visible = False
            ' Renders as a color style on the panel's div, so the prompt text in the literals
            ' inherits blue through CSS. The buttons inside keep whatever color their skin or
            ' class gives them.
            __ctrl.ForeColor = System.Drawing.Color.Blue
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control26())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRestore())
            __parser.AddParsedSubObject(Me.__BuildControl__control27())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRecreate())
            __parser.AddParsedSubObject(Me.__BuildControl__control28())
            __parser.AddParsedSubObject(Me.__BuildControlbtnDontGoToRecord())
            __parser.AddParsedSubObject(Me.__BuildControl__control29())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2631, 563, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            ' Opens the details table that __BuildControl__control38 closes. The Group Name row,
            ' the Description row and the optional deleted-date row all sit between the two
            ' literals.
            Dim __ctrl As New LiteralControl(vbCrLf & "        <table class=""details"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    Group Name: " & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3194, 174, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' No MaxLength is set, so the browser puts no length limit on Group Name. reqGroupName
        ''' checks only that the trimmed text is not empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGroupName() As TextBox
            Dim __ctrl As New TextBox()
            Me.GroupName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "GroupName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3368, 45, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3413, 22, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqGroupName() As RequiredFieldValidator
            Dim __ctrl As New RequiredFieldValidator()
            Me.reqGroupName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "reqGroupName"
            ' Must match the ID "GroupName" set in __BuildControlGroupName. The lookup is by ID
            ' within the same naming container, and a mismatch throws at run time. The value is
            ' trimmed before the check, so a name made only of spaces fails.
            __ctrl.ControlToValidate = "GroupName"
            ' BaseValidator uses red as its default ForeColor and renders it inline. A color rule
            ' in the error class is therefore overridden unless the skin or page code clears
            ' ForeColor.
            __ctrl.CssClass = "error"
            __ctrl.ErrorMessage = "Group Name is required."
            ' Text is what shows where the validator sits, and ErrorMessage is what a validation
            ' summary lists. With both set, the asterisk marks the field and the full sentence is
            ' left for a summary.
            __ctrl.Text = "*"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3435, 158, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3593, 22, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Holds a group key for the record being edited. It is not shown in the form, so its value
        ''' travels between requests only in view state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGID() As TextBox
            Dim __ctrl As New TextBox()
            Me.GID = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "GID"
            ' GID and UID are never rendered, so their Text is not posted with the form. A value
            ' set on the server comes back on the next postback only through view state; with view
            ' state off for these boxes, it is lost.
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3615, 55, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' With GID and UID both hidden, this single space is all that renders between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim __ctrl As New LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3670, 1, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUID() As TextBox
            Dim __ctrl As New TextBox()
            Me.UID = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "UID"
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3671, 55, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            ' Closes the Group Name row and opens the Description row, leaving its value cell open
            ' for the Description box.
            Dim __ctrl As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    Description: " & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3726, 184, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDescription() As TextBox
            Dim __ctrl As New TextBox()
            Me.Description = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Description"
            ' 250px is narrower than the 400px filter boxes. No TextMode is set, so the box is
            ' single-line and Enter submits the form.
            __ctrl.Width = New Unit(250.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3910, 61, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3971, 52, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            ' Starts a row inside pnlDeletedDate, so showing the panel adds a third row under
            ' Description and hiding it removes the whole row.
            Dim __ctrl As New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    Deleted Date: " & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4085, 143, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Not read-only, so its text posts back with the form while pnlDeletedDate is visible.
        ''' While the panel is hidden the box is not rendered, and its value comes only from view
        ''' state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDeletedDate() As TextBox
            Dim __ctrl As New TextBox()
            Me.DeletedDate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DeletedDate"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4228, 47, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4275, 52, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDeletedDate() As Panel
            Dim __ctrl As New Panel()
            Me.pnlDeletedDate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlDeletedDate"
            __ctrl.Visible = False
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control36())
            __parser.AddParsedSubObject(Me.__BuildControlDeletedDate())
            __parser.AddParsedSubObject(Me.__BuildControl__control37())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4023, 316, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            ' Closes the details table after pnlDeletedDate, so the table is closed whether or not
            ' that panel renders.
            Dim __ctrl As New LiteralControl(vbCrLf & "        </table>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4339, 28, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4437, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The first piece of the files tab's template. It opens the table whose first row holds
        ''' the filter box, the Filter button and the wildcard hint.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                RoboForm Files (Filter):" & vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4559, 213, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' A separate control from FilterList on the list panel. Each tab reads its filter text
        ''' from its own box, and this one exists only after the tab's template has been
        ''' instantiated.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterFile() As TextBox
            Dim __ctrl As New TextBox()
            Me.FilterFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterFile"
            __ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4772, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4832, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The filter button for this tab only. Because it validates like the others, an empty
        ''' Group Name blocks it even though it sits in the tab.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterFile() As Button
            Dim __ctrl As New Button()
            Me.btnFilterFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterFile"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4866, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            ' Also closes the filter row and opens the nested table whose left cell holds
            ' lstNotMyRFFile. The literals in __BuildControl__control44 and
            ' __BuildControl__control46 open the middle and right cells.
            Dim __ctrl As New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                <table>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Console Files:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4954, 472, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The left list of the files tab, for items not yet assigned to the group. Its items are
        ''' created by page code, and a ListBox keeps them in view state across postbacks unless
        ''' view state is turned off.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyRFFile() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstNotMyRFFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyRFFile"
            ' Multiple selection lets one press of an arrow button act on any number of selected
            ' items, including none.
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            ' Both lists in every tab are 350 by 350 pixels, so a move between lists never changes
            ' the layout.
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5426, 102, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            ' The four <br /> tags push the arrow buttons down toward the middle of the 350px-high
            ' lists beside them.
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"">" & vbCrLf & "                                            <br /><br /><br /><br />" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5528, 224, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Unlike the arrows in the jobs and users tabs, the arrows in this tab and in the file
        ''' collaboration tab have no CssClass, so only the skin and ForeColor style them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRFFileMoveRight() As Button
            Dim __ctrl As New Button()
            Me.btnRFFileMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRFFileMoveRight"
            ' Each tab pairs a left list (lstNotMy...) with a right list (lstMy...). "-->>"
            ' assigns the selection to the group and "<<--" removes it, as the tooltips state.
            __ctrl.Text = "-->>"
            ' In every tab, green marks the assign arrow and red the unassign arrow.
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            __ctrl.ToolTip = "Assign the selected RoboForm Files to this group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5752, 195, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5947, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRFFileMoveLeft() As Button
            Dim __ctrl As New Button()
            Me.btnRFFileMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnRFFileMoveLeft"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected RoboForm Files from this group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5993, 190, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Assigned to Group:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6183, 203, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The right list of the files tab, for items assigned to the group. It shares the left
        ''' list's size and selection mode, so items move either way with no change in layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyRFFile() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstMyRFFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyRFFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6386, 99, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            ' Closes the nested table, its cell and row, and then the outer details table that
            ' __BuildControl__control41 opened.
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6485, 246, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Called each time tabRFFiles instantiates its template. Each call reassigns the page
        ''' fields to the new controls, in the order they render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(__ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control41())
            __parser.AddParsedSubObject(Me.__BuildControlFilterFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control42())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control43())
            ' The left list comes before the arrows and the right list after them, in the three
            ' cells the surrounding literals open. The Controls order therefore matches the
            ' on-screen order from left to right.
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyRFFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control44())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRFFileMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control45())
            __parser.AddParsedSubObject(Me.__BuildControlbtnRFFileMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control46())
            __parser.AddParsedSubObject(Me.__BuildControllstMyRFFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control47())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabRFFiles() As AjaxControlToolkit.TabPanel
            Dim __ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabRFFiles = __ctrl
            ' The skin is applied before ContentTemplate and HeaderText are set, so a TabPanel
            ' skin cannot replace the template or the header set below.
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The tab body is built from a template. FilterFile, btnFilterFile, lstNotMyRFFile,
            ' lstMyRFFile and the arrow buttons stay Nothing until the tab panel instantiates the
            ' template. The other three tabs follow the same rule for their own controls.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control40))
            __ctrl.ID = "tabRFFiles"
            ' The caption shown on the tab's header. It can change freely, because page code
            ' refers to the tab by its ID and field.
            __ctrl.HeaderText = "RoboForm Files"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4451, 2327, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6778, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            ' Opens the jobs tab's table, laid out row for row like the files tab.
            Dim __ctrl As New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                GalraTro Jobs (Filter):" & vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6898, 212, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The jobs tab's own filter box. Its text is independent of FilterFile and FilterList.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterJob() As TextBox
            Dim __ctrl As New TextBox()
            Me.FilterJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterJob"
            __ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7110, 59, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7169, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterJob() As Button
            Dim __ctrl As New Button()
            Me.btnFilterJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterJob"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7203, 87, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                <table>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Console Jobs:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7290, 471, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The jobs tab's left list, with the same size and multiple selection as the lists in the
        ''' other tabs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyGSJob() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstNotMyGSJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyGSJob"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7761, 101, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"">" & vbCrLf & "                                            <br /><br /><br /><br />" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7862, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGSJobMoveRight() As Button
            Dim __ctrl As New Button()
            Me.btnGSJobMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnGSJobMoveRight"
            ' The jobs and users tabs give their arrows the classes right and left. The two other
            ' tabs' arrows carry none.
            __ctrl.CssClass = "right"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            __ctrl.ToolTip = "Assign the selected GalraTro Jobs to this group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8086, 210, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8296, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGSJobMoveLeft() As Button
            Dim __ctrl As New Button()
            Me.btnGSJobMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnGSJobMoveLeft"
            __ctrl.CssClass = "left"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected GalraTro Jobs from this group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8342, 204, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Assigned to Group:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8546, 203, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyGSJob() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstMyGSJob = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyGSJob"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8749, 98, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8847, 246, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The same layout as the files tab: filter box, Filter button, left list, two arrows,
        ''' right list. Each builder sets its own jobs-tab field.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(__ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control50())
            __parser.AddParsedSubObject(Me.__BuildControlFilterJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control51())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control52())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyGSJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control53())
            __parser.AddParsedSubObject(Me.__BuildControlbtnGSJobMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control54())
            __parser.AddParsedSubObject(Me.__BuildControlbtnGSJobMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control55())
            __parser.AddParsedSubObject(Me.__BuildControllstMyGSJob())
            __parser.AddParsedSubObject(Me.__BuildControl__control56())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabGSJobs() As AjaxControlToolkit.TabPanel
            Dim __ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabGSJobs = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            ' Each tab points at its own template method. If two tabs shared one method, both
            ' would build the same set of controls, and the page fields would end up pointing at
            ' whichever tab was instantiated last.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control49))
            __ctrl.ID = "tabGSJobs"
            __ctrl.HeaderText = "GalraTro Jobs"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6792, 2348, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9140, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            ' Opens the file collaboration tab's table, with the same layout as the other three
            ' tabs.
            Dim __ctrl As New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                File Collaboration (Filter):" & vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9276, 217, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' This tab's own filter box, read separately from FilterFile even though both tabs list
        ''' files.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterFC() As TextBox
            Dim __ctrl As New TextBox()
            Me.FilterFC = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterFC"
            __ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9493, 58, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9551, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterFC() As Button
            Dim __ctrl As New Button()
            Me.btnFilterFC = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterFC"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9585, 86, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            ' The caption over the left list, Console Files, is the same as in the files tab. The
            ' tab headers are what tell the two tabs apart on screen.
            Dim __ctrl As New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                <table>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Console Files:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9671, 472, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyFCFile() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstNotMyFCFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyFCFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10143, 102, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"">" & vbCrLf & "                                            <br /><br /><br /><br />" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10245, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFCFileMoveRight() As Button
            Dim __ctrl As New Button()
            Me.btnFCFileMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFCFileMoveRight"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            ' The tooltip names plain Files, while the files tab's tooltip names its own kind of
            ' file. The two arrows act on different list pairs.
            __ctrl.ToolTip = "Assign the selected Files to this Group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10469, 140, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10609, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFCFileMoveLeft() As Button
            Dim __ctrl As New Button()
            Me.btnFCFileMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFCFileMoveLeft"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected Files from this Group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10655, 135, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Assigned to Group:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10790, 203, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyFCFile() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstMyFCFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyFCFile"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10993, 99, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11092, 246, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the file collaboration tab's content in the same thirteen-step order as the other
        ''' tabs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(__ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control59())
            __parser.AddParsedSubObject(Me.__BuildControlFilterFC())
            __parser.AddParsedSubObject(Me.__BuildControl__control60())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterFC())
            __parser.AddParsedSubObject(Me.__BuildControl__control61())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyFCFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control62())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFCFileMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control63())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFCFileMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control64())
            __parser.AddParsedSubObject(Me.__BuildControllstMyFCFile())
            __parser.AddParsedSubObject(Me.__BuildControl__control65())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabFileCollaboration() As AjaxControlToolkit.TabPanel
            Dim __ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabFileCollaboration = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control58))
            __ctrl.ID = "tabFileCollaboration"
            __ctrl.HeaderText = "File Collaboration"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9154, 2231, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11385, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            ' Opens the users tab's table, the last of the four tab templates.
            Dim __ctrl As New LiteralControl(vbCrLf & "                    <table class=""details"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                Users (Filter):" & vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11496, 204, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFilterUser() As TextBox
            Dim __ctrl As New TextBox()
            Me.FilterUser = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FilterUser"
            __ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11700, 60, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11760, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFilterUser() As Button
            Dim __ctrl As New Button()
            Me.btnFilterUser = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFilterUser"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Filter"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11794, 88, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                <p align=""left"" style=""font-size: x-small"">% for Wildcard</p>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                <table>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Console Users:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11882, 472, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The users tab's left list, for users not assigned to the group. Multiple selection is
        ''' on, as it is in the other tabs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllstNotMyJALVIRIOUser() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstNotMyJALVIRIOUser = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstNotMyJALVIRIOUser"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12354, 103, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"">" & vbCrLf & "                                            <br /><br /><br /><br />" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12457, 224, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnJALVIRIOUserMoveRight() As Button
            Dim __ctrl As New Button()
            Me.btnJALVIRIOUserMoveRight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnJALVIRIOUserMoveRight"
            __ctrl.CssClass = "right"
            __ctrl.Text = "-->>"
            __ctrl.ForeColor = System.Drawing.Color.ForestGreen
            ' The tooltip is singular, but the left list allows multiple selection, so one click
            ' can assign several users at once.
            __ctrl.ToolTip = "Assign the selected User to this Group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12681, 203, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12884, 46, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnJALVIRIOUserMoveLeft() As Button
            Dim __ctrl As New Button()
            Me.btnJALVIRIOUserMoveLeft = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnJALVIRIOUserMoveLeft"
            __ctrl.CssClass = "left"
            __ctrl.Text = "<<--"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.ToolTip = "Unassign the selected User from this Group."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12930, 197, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Assigned to Group:" & vbCrLf & "                                            ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13127, 203, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllstMyJALVIRIOUser() As ListBox
            Dim __ctrl As New ListBox()
            Me.lstMyJALVIRIOUser = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lstMyJALVIRIOUser"
            __ctrl.SelectionMode = ListSelectionMode.Multiple
            __ctrl.Height = New Unit(350.0R, UnitType.Pixel)
            __ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13330, 100, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13430, 246, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the users tab's content. Its fields are Nothing until this tab's template runs,
        ''' like those of the other three tabs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(__ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control68())
            __parser.AddParsedSubObject(Me.__BuildControlFilterUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control69())
            __parser.AddParsedSubObject(Me.__BuildControlbtnFilterUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control70())
            __parser.AddParsedSubObject(Me.__BuildControllstNotMyJALVIRIOUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control71())
            __parser.AddParsedSubObject(Me.__BuildControlbtnJALVIRIOUserMoveRight())
            __parser.AddParsedSubObject(Me.__BuildControl__control72())
            __parser.AddParsedSubObject(Me.__BuildControlbtnJALVIRIOUserMoveLeft())
            __parser.AddParsedSubObject(Me.__BuildControl__control73())
            __parser.AddParsedSubObject(Me.__BuildControllstMyJALVIRIOUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control74())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltabUsers() As AjaxControlToolkit.TabPanel
            Dim __ctrl As New AjaxControlToolkit.TabPanel()
            Me.tabUsers = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            ' Wires the users tab to its own template method, the fourth and last such binding.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control67))
            __ctrl.ID = "tabUsers"
            __ctrl.HeaderText = "Users"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11399, 2324, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13723, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Holds the four tab panels, added in header order. It relies on the ScriptManager that
        ''' comes earlier in cphMain's content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltabContainer() As AjaxControlToolkit.TabContainer
            Dim __ctrl As New AjaxControlToolkit.TabContainer()
            Me.tabContainer = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "tabContainer"
            ' ActiveTabIndex counts only the tab panels, not the whitespace between them: 0 is
            ' tabRFFiles, 1 tabGSJobs, 2 tabFileCollaboration, 3 tabUsers. Inserting a tab before
            ' another shifts these numbers.
            __ctrl.ActiveTabIndex = 0
            Dim __parser As IParserAccessor = __ctrl
            ' Whitespace literals sit between the panels. They take no part in the tab numbering,
            ' but they do count when TabContainer.Controls is read by index.
            __parser.AddParsedSubObject(Me.__BuildControl__control39())
            __parser.AddParsedSubObject(Me.__BuildControltabRFFiles())
            __parser.AddParsedSubObject(Me.__BuildControl__control48())
            __parser.AddParsedSubObject(Me.__BuildControltabGSJobs())
            __parser.AddParsedSubObject(Me.__BuildControl__control57())
            __parser.AddParsedSubObject(Me.__BuildControltabFileCollaboration())
            __parser.AddParsedSubObject(Me.__BuildControl__control66())
            __parser.AddParsedSubObject(Me.__BuildControltabUsers())
            __parser.AddParsedSubObject(Me.__BuildControl__control75())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4367, 9385, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As LiteralControl
            ' Opens the action div that __BuildControl__control79 closes. The three action buttons
            ' sit inside it, so removing either literal leaves the markup unbalanced.
            Dim __ctrl As New LiteralControl(vbCrLf & "        <div class=""details_actions clear"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13752, 59, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Save stays inside pnlDetail, so it renders and can post back only while the detail view
        ''' is showing.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim __ctrl As New Button()
            Me.btnSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnSave"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Save"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13811, 80, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13891, 14, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As Button
            Dim __ctrl As New Button()
            Me.btnDelete = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnDelete"
            __ctrl.CssClass = "details_button"
            ' The button reads Archive, but its ID and field stay btnDelete. The text can change
            ' on its own; renaming the ID changes the field other code refers to.
            __ctrl.Text = "Archive"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13905, 85, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13990, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Cancel on the detail view. Like Save and Archive, it posts back and validates before any
        ''' handler runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancel() As Button
            Dim __ctrl As New Button()
            Me.btnCancel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnCancel"
            __ctrl.CssClass = "details_button"
            __ctrl.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14004, 84, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14088, 22, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The detail view. It holds the heading, the undelete prompt, the group fields, the tab
        ''' container and the action buttons, in that order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDetail() As Panel
            Dim __ctrl As New Panel()
            Me.pnlDetail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlDetail"
            ' While pnlDetail is hidden, every control inside it reads Visible as False.
            ' reqGroupName is then skipped and counts as valid, which is why New and Filter on the
            ' list panel can post back with an empty Group Name.
            __ctrl.Visible = False
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control25())
            ' pnlUndelete comes right after the heading and above the fields, so when it is shown
            ' the restore prompt appears before Group Name.
            __parser.AddParsedSubObject(Me.__BuildControlpnlUndelete())
            __parser.AddParsedSubObject(Me.__BuildControl__control30())
            __parser.AddParsedSubObject(Me.__BuildControlGroupName())
            __parser.AddParsedSubObject(Me.__BuildControl__control31())
            __parser.AddParsedSubObject(Me.__BuildControlreqGroupName())
            __parser.AddParsedSubObject(Me.__BuildControl__control32())
            ' GID and UID sit in the Group Name cell after the validator. Each renders nothing
            ' while its own Visible is False.
            __parser.AddParsedSubObject(Me.__BuildControlGID())
            __parser.AddParsedSubObject(Me.__BuildControl__control33())
            __parser.AddParsedSubObject(Me.__BuildControlUID())
            __parser.AddParsedSubObject(Me.__BuildControl__control34())
            __parser.AddParsedSubObject(Me.__BuildControlDescription())
            __parser.AddParsedSubObject(Me.__BuildControl__control35())
            ' pnlDeletedDate starts hidden, so DeletedDate shows only when the panel is made
            ' visible.
            __parser.AddParsedSubObject(Me.__BuildControlpnlDeletedDate())
            __parser.AddParsedSubObject(Me.__BuildControl__control38())
            ' The tab container sits between the group fields table and the action buttons, all
            ' inside pnlDetail.
            __parser.AddParsedSubObject(Me.__BuildControltabContainer())
            __parser.AddParsedSubObject(Me.__BuildControl__control76())
            ' Save, Archive and Cancel keep CausesValidation at its default of True in the default
            ' group. So do Restore, Recreate and the filter and arrow buttons in the tabs. Any of
            ' them is blocked by reqGroupName while Group Name is empty.
            __parser.AddParsedSubObject(Me.__BuildControlbtnSave())
            __parser.AddParsedSubObject(Me.__BuildControl__control77())
            __parser.AddParsedSubObject(Me.__BuildControlbtnDelete())
            __parser.AddParsedSubObject(Me.__BuildControl__control78())
            __parser.AddParsedSubObject(Me.__BuildControlbtnCancel())
            __parser.AddParsedSubObject(Me.__BuildControl__control79())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2521, 11601, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf)
            __ctrl.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14122, 2, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Registered for cphMain in __BuildControlTree. Every named control on the page outside
        ''' the tab templates is created while this method runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control3())
            ' The ScriptManager must come before the tab container and any other control that
            ' needs it, and a page may hold only one. If it is moved below pnlDetail, the tab
            ' container fails when it looks for it.
            __parser.AddParsedSubObject(Me.__BuildControlsmMain())
            __parser.AddParsedSubObject(Me.__BuildControl__control4())
            ' valUser sits outside both panels, so it stays visible and validates whichever panel
            ' is showing.
            __parser.AddParsedSubObject(Me.__BuildControlvalUser())
            __parser.AddParsedSubObject(Me.__BuildControl__control6())
            __parser.AddParsedSubObject(Me.__BuildControllblInfo())
            __parser.AddParsedSubObject(Me.__BuildControl__control7())
            ' These calls set render order: valUser, lblInfo, the list panel, then the detail
            ' panel.
            __parser.AddParsedSubObject(Me.__BuildControlpnlList())
            __parser.AddParsedSubObject(Me.__BuildControl__control24())
            ' Both panels are always in the tree, and only Visible decides which one renders. The
            ' controls in the hidden panel still exist and keep their view state in either view.
            __parser.AddParsedSubObject(Me.__BuildControlpnlDetail())
            __parser.AddParsedSubObject(Me.__BuildControl__control80())
        End Sub

        ''' <summary>
        ''' Called only from FrameworkInitialize, with Me as the argument, so __ctrl and Me are the
        ''' same object inside this method.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_group_aspx)
            __ctrl.Title = ""
            ' The master file is set before the content templates are registered. "cphHead" and
            ' "cphMain" must match ContentPlaceHolder IDs in ~/JALVIRIOConsole.master, or the page
            ' fails at run time.
            __ctrl.MasterPageFile = "~/JALVIRIOConsole.master"
            ' Runs while the tree is being built, ahead of the content, so any culture set by an
            ' override is in place before later stages format values.
            Me.InitializeCulture()
            ' The templates are stored here, not run. Their builders run when the master page is
            ' applied, before the page's Init stage, so the named control fields stay Nothing
            ' until then.
            Me.AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            ' The page itself receives parsed children the same way the panels do.
            Dim __parser As IParserAccessor = __ctrl
            ' Only whitespace sits at the top level. A page with a master file may not hold other
            ' top-level markup outside its content.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Called from within ProcessRequest, before the page's life-cycle events. This is where
        ''' the control tree for the current request is created.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters. The base setup runs first. The control tree is built next, so every
            ' control field exists before later page stages run. The file dependencies are
            ' registered after that.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            ' Reads the shared list built in the constructor. It can't be Nothing here, because
            ' __initialized becomes True only after the list is stored, and a constructor that
            ' throws leaves no instance to reach this line.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this page. Nothing is checked yet: Form, QueryString
            ' and Cookies are each scanned when first read. Markup-like text such as "<b" typed
            ' into Description or a filter box then raises HttpRequestValidationException, and
            ' page code never sees the value.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Overrides the base hash, so every instance of this page type reports the same fixed
        ''' value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This value feeds view-state validation, so it must be the same when a page is
            ' rendered and when it posts back. If it differs, view state from the earlier render
            ' fails validation.
            Return 142042889
        End Function

        ''' <summary>
        ''' The entry point the platform calls for each request to this page. The base call runs
        ''' FrameworkInitialize and then the full page life cycle.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Delegates straight to the base page.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
