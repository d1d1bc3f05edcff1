/*
 * Builds the lower part of a filters tab: the include-filter grid with its Remove buttons, three
 * exclusion checkboxes, the update panel that wraps the whole filter form, and the tab panel that
 * holds it. It also builds an "Auto" header with an image, a hidden job-type drop-down, and the
 * opening rows of a schedule table. The tab panel builder hands its content to
 * __BuildControl__control87, which adds pnlFilters, whose content template
 * __BuildControl__control89 appends every filter child in render order. Each named builder stores
 * its control in a field of this partial class so that base-class handlers such as RemoveFilter
 * and SetFieldEnabled_FormCall can reach it. Template methods run only when their template is
 * instantiated, so those fields stay null until then. Warning 1591 is silenced for the whole class
 * and restored at the end.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    public partial class usercontrols_command_line_builder_ascx {
        
        /// <summary>
        /// DebuggerNonUserCode makes the debugger step over this builder, and each builder marked
        /// the same way, when Just My Code is on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.BoundField __BuildControl__control102() {
            global::System.Web.UI.WebControls.BoundField __ctrl;
                // The cell text comes from the "Filter" field of each data item bound to
                // grdInclude. Because that grid turns AutoGenerateColumns off, this column and the
                // Remove button are its only columns.
                __ctrl = new System.Web.UI.WebControls.BoundField();
                __ctrl.DataField = "Filter";
                // With sorting enabled on the grid, clicking this column's header raises Sorting
                // with "Filter" as the sort expression.
                __ctrl.SortExpression = "Filter";
                // ItemStyle affects data cells only, so the header cell keeps its default
                // alignment.
                __ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left;
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ButtonField __BuildControl__control103() {
            global::System.Web.UI.WebControls.ButtonField __ctrl;
                // A ButtonType of Button renders each row's command as a push button instead of a
                // link.
                __ctrl = new System.Web.UI.WebControls.ButtonField();
                __ctrl.ButtonType = System.Web.UI.WebControls.ButtonType.Button;
                // "Select" is a GridView command. Clicking Remove sets the grid's SelectedIndex to
                // that row and raises SelectedIndexChanged, which grdInclude routes to
                // RemoveFilter. For example, Remove on the third row gives SelectedIndex 2.
                __ctrl.CommandName = "Select";
                __ctrl.Text = "Remove";
                __ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right;
                // Unit(150D, Pixel) renders as a 150px width on every button cell and keeps the
                // buttons in a fixed-width right column.
                __ctrl.ItemStyle.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control101(global::System.Web.UI.WebControls.DataControlFieldCollection __ctrl) {
            // The order of the Add calls fixes the column order: the filter text is column 0 and
            // the Remove button is column 1.
            global::System.Web.UI.WebControls.BoundField __ctrl1 = this.__BuildControl__control102();
            __ctrl.Add(__ctrl1);
            global::System.Web.UI.WebControls.ButtonField __ctrl2 = this.__BuildControl__control103();
            __ctrl.Add(__ctrl2);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.GridView __BuildControlgrdInclude() {
            global::System.Web.UI.WebControls.GridView __ctrl;
                // The field is assigned only when pnlFilters instantiates its content template, so
                // code that reads grdInclude earlier sees null.
                __ctrl = new System.Web.UI.WebControls.GridView();
                this.grdInclude = __ctrl;
                __ctrl.TemplateControl = this;
                // The page's style sheet theme skin is applied before the properties below are
                // set, so each explicit style assignment overrides a skinned value.
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "grdInclude";
                __ctrl.RowStyle.BorderStyle = System.Web.UI.WebControls.BorderStyle.Dotted;
                __ctrl.RowStyle.BorderWidth = new System.Web.UI.WebControls.Unit(2D, System.Web.UI.WebControls.UnitType.Pixel);
                // FromArgb(132, 192, 252) is an opaque colour that renders as #84C0FC for the
                // dotted row borders.
                __ctrl.RowStyle.BorderColor = System.Drawing.Color.FromArgb(132, 192, 252);
                // With paging on and PageSize 1000, the pager shows only when more than 1000 rows
                // are bound. For example, 1001 filters give two pages, and the second page holds
                // one row.
                __ctrl.AllowPaging = true;
                __ctrl.AllowSorting = true;
                // Without this setting the grid would add a column for every public property of
                // the data items, next to the two declared columns.
                __ctrl.AutoGenerateColumns = false;
                __ctrl.CssClass = "grid";
                __ctrl.PageSize = 1000;
                // The columns are added before the handler is wired, so the Select command column
                // exists before RemoveFilter can be raised.
                this.__BuildControl__control101(__ctrl.Columns);
                // Removing the handler before adding it leaves exactly one subscription of
                // RemoveFilter on this grid, so one click runs the handler once.
                __ctrl.SelectedIndexChanged -= new System.EventHandler(base.RemoveFilter);
                __ctrl.SelectedIndexChanged += new System.EventHandler(base.RemoveFilter);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 16214, 727, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control104() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The markup closes the cell and row that hold grdInclude, adds a row spanning
                // both columns with a small horizontal rule, and opens the cell for
                // chkExcludeEmpty. It is valid HTML only in the sequence __BuildControl__control89
                // adds it.
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                        <tr>
                            <td colspan =""2"">
                                <hr class=""small_hr"" />
                            </td>
                        </tr>
                        <tr>
                            <td class=""text_inline"">
                                ");
                // Setting TemplateControl ties the literal to this user control as its owning
                // template.
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 16941, 384, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlchkExcludeEmpty() {
            global::System.Web.UI.WebControls.CheckBox __ctrl;
                // AutoPostBack stays off, so ticking this box sends nothing to the server on its
                // own. Its Checked state arrives with the next postback from another control, such
                // as the add buttons.
                __ctrl = new System.Web.UI.WebControls.CheckBox();
                this.chkExcludeEmpty = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "chkExcludeEmpty";
                // Text renders as a label element tied to the checkbox, so clicking the words also
                // toggles the box.
                __ctrl.Text = "Exclude empty folders";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17325, 81, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control105() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The markup closes the previous checkbox's cell and row and opens a new row and
                // cell, so each checkbox sits on its own line.
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                        <tr>
                            <td class=""text_inline"">
                                ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17406, 184, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlchkExcludeHidden() {
            global::System.Web.UI.WebControls.CheckBox __ctrl;
                // The box is built the same way as chkExcludeEmpty. It differs only in field, ID
                // and caption, and the ID must stay unique inside the panel's naming container.
                __ctrl = new System.Web.UI.WebControls.CheckBox();
                this.chkExcludeHidden = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "chkExcludeHidden";
                __ctrl.Text = "Exclude Hidden files and folders";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17590, 93, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control106() {
            global::System.Web.UI.LiteralControl __ctrl;
                // This markup matches __BuildControl__control105, but it needs its own instance
                // because one control can have only one parent in the tree.
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                        <tr>
                            <td class=""text_inline"">
                                ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17683, 184, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlchkExcludeSystem() {
            global::System.Web.UI.WebControls.CheckBox __ctrl;
                // The box is stored in chkExcludeSystem so that code in the base class can read
                // its Checked state after a postback.
                __ctrl = new System.Web.UI.WebControls.CheckBox();
                this.chkExcludeSystem = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "chkExcludeSystem";
                __ctrl.Text = "Exclude System files and folders";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17867, 93, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control107() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The markup closes the last checkbox cell, its row and the filter table, so it
                // must be the last child added to the panel content.
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                    </table>
                 ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 17960, 115, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control89(global::System.Web.UI.Control __ctrl) {
            // System.Web.UI.Control implements IParserAccessor, so this cast succeeds for the
            // panel's template container. AddParsedSubObject appends each child to the container's
            // Controls, and the call order becomes the render order.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The children alternate between literal markup and server controls. Each literal
            // closes the cell that the previous control sits in and opens the next one, so
            // reordering these pairs would break the table nesting.
            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control90();
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControllblEnterFilter();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control91();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.WebControls.TextBox __ctrl4 = this.__BuildControltxtEnterFilter();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5 = this.__BuildControl__control92();
            __parser.AddParsedSubObject(__ctrl5);
            System.Web.UI.WebControls.Label __ctrl6 = this.__BuildControllblExclude();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7 = this.__BuildControl__control93();
            __parser.AddParsedSubObject(__ctrl7);
            System.Web.UI.WebControls.Button __ctrl8 = this.__BuildControlbtnExcludeAdd();
            __parser.AddParsedSubObject(__ctrl8);
            System.Web.UI.LiteralControl __ctrl9 = this.__BuildControl__control94();
            __parser.AddParsedSubObject(__ctrl9);
            // grdExclude is built before grdInclude. Each grid's builder assigns its own field, so
            // the handlers can tell the two lists apart.
            System.Web.UI.WebControls.GridView __ctrl10 = this.__BuildControlgrdExclude();
            __parser.AddParsedSubObject(__ctrl10);
            System.Web.UI.LiteralControl __ctrl11 = this.__BuildControl__control98();
            __parser.AddParsedSubObject(__ctrl11);
            System.Web.UI.WebControls.Label __ctrl12 = this.__BuildControllblInclude();
            __parser.AddParsedSubObject(__ctrl12);
            System.Web.UI.LiteralControl __ctrl13 = this.__BuildControl__control99();
            __parser.AddParsedSubObject(__ctrl13);
            System.Web.UI.WebControls.Button __ctrl14 = this.__BuildControlbtnIncludeAdd();
            __parser.AddParsedSubObject(__ctrl14);
            System.Web.UI.LiteralControl __ctrl15 = this.__BuildControl__control100();
            __parser.AddParsedSubObject(__ctrl15);
            // The call to __BuildControlgrdInclude here is what first assigns the grdInclude field
            // when the panel content is instantiated.
            System.Web.UI.WebControls.GridView __ctrl16 = this.__BuildControlgrdInclude();
            __parser.AddParsedSubObject(__ctrl16);
            System.Web.UI.LiteralControl __ctrl17 = this.__BuildControl__control104();
            __parser.AddParsedSubObject(__ctrl17);
            // The three exclusion checkboxes follow the include grid, each framed by its own row
            // literal.
            System.Web.UI.WebControls.CheckBox __ctrl18 = this.__BuildControlchkExcludeEmpty();
            __parser.AddParsedSubObject(__ctrl18);
            System.Web.UI.LiteralControl __ctrl19 = this.__BuildControl__control105();
            __parser.AddParsedSubObject(__ctrl19);
            System.Web.UI.WebControls.CheckBox __ctrl20 = this.__BuildControlchkExcludeHidden();
            __parser.AddParsedSubObject(__ctrl20);
            System.Web.UI.LiteralControl __ctrl21 = this.__BuildControl__control106();
            __parser.AddParsedSubObject(__ctrl21);
            System.Web.UI.WebControls.CheckBox __ctrl22 = this.__BuildControlchkExcludeSystem();
            __parser.AddParsedSubObject(__ctrl22);
            System.Web.UI.LiteralControl __ctrl23 = this.__BuildControl__control107();
            __parser.AddParsedSubObject(__ctrl23);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.AsyncPostBackTrigger __BuildControl__control109() {
            // A Click on btnExcludeAdd starts an asynchronous postback that refreshes pnlFilters.
            // ControlID is resolved as a control ID, and EventName must match the button's Click
            // event name exactly.
            global::System.Web.UI.AsyncPostBackTrigger __ctrl = new global::System.Web.UI.AsyncPostBackTrigger();
                __ctrl.ControlID = "btnExcludeAdd";
                __ctrl.EventName = "Click";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.AsyncPostBackTrigger __BuildControl__control110() {
            global::System.Web.UI.AsyncPostBackTrigger __ctrl = new global::System.Web.UI.AsyncPostBackTrigger();
                // This trigger does the same for btnIncludeAdd, so adding an include filter
                // re-renders the panel, including grdInclude, without a full page reload.
                __ctrl.ControlID = "btnIncludeAdd";
                __ctrl.EventName = "Click";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control108(global::System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            // Both triggers go into the panel's Triggers collection, which Conditional mode
            // consults to decide whether to refresh.
            global::System.Web.UI.AsyncPostBackTrigger __ctrl1 = this.__BuildControl__control109();
            __ctrl.Add(__ctrl1);
            global::System.Web.UI.AsyncPostBackTrigger __ctrl2 = this.__BuildControl__control110();
            __ctrl.Add(__ctrl2);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlpnlFilters() {
            global::System.Web.UI.UpdatePanel __ctrl;
                __ctrl = new System.Web.UI.UpdatePanel();
                this.pnlFilters = __ctrl;
                __ctrl.TemplateControl = this;
                // CompiledTemplateBuilder defers __BuildControl__control89 until the panel
                // instantiates its content. None of the filter controls or their fields exist
                // before that point.
                __ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control89));
                __ctrl.ID = "pnlFilters";
                /*UpdatePanelUpdateMode=Conditional*/
                __ctrl.UpdateMode = (System.Web.UI.UpdatePanelUpdateMode)System.Enum.Parse(typeof(System.Web.UI.UpdatePanelUpdateMode), "Conditional", false);
                // The triggers are added after the ID is set, so the panel's identity is in place
                // when its trigger list is filled.
                this.__BuildControl__control108(__ctrl.Triggers);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 12185, 6189, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control111() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The whitespace literal keeps the markup layout after the update panel closes
                // inside the tab body.
                __ctrl = new System.Web.UI.LiteralControl(@"
            ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18374, 14, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control87(global::System.Web.UI.Control __ctrl) {
            // This is the tab's content template: a leading literal from
            // __BuildControl__control88, the update panel, then trailing whitespace.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control88();
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlpnlFilters();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control111();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::AjaxControlToolkit.TabPanel __BuildControltbpnlFilters() {
            global::AjaxControlToolkit.TabPanel __ctrl;
                __ctrl = new global::AjaxControlToolkit.TabPanel();
                this.tbpnlFilters = __ctrl;
                ((System.Web.UI.Control)(__ctrl)).ApplyStyleSheetSkin(this.Page);
                // The header comes from __BuildControl__control84 and the body from
                // __BuildControl__control87. Both are deferred templates, so the tab's contents
                // are built only when the TabPanel instantiates them.
                __ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control84));
                __ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control87));
                __ctrl.ID = "tbpnlFilters";
                // Setting Visible to true explicitly keeps the tab rendered even if the skin
                // applied above sets a different value.
                __ctrl.Visible = true;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 11722, 6712, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control112() {
            global::System.Web.UI.LiteralControl __ctrl;
                // This literal and the next one are whitespace-only and carry no TemplateControl
                // assignment. They only space the markup between tab panels.
                __ctrl = new System.Web.UI.LiteralControl(@"
        ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18434, 10, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control113() {
            global::System.Web.UI.LiteralControl __ctrl;
                __ctrl = new System.Web.UI.LiteralControl(@"
        ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18458, 10, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control115() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal opens the div that wraps Image5 and the "Auto" caption, and
                // __BuildControl__control116 closes it.
                __ctrl = new System.Web.UI.LiteralControl(@"
                <div>
                    ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18557, 45, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Image __BuildControlImage5() {
            global::System.Web.UI.WebControls.Image __ctrl;
                __ctrl = new System.Web.UI.WebControls.Image();
                this.Image5 = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "Image5";
                // The "~" prefix makes the path relative to the application root. It is resolved
                // when the image renders, so it works from pages at any folder depth.
                __ctrl.ImageUrl = "~/images/galratro/auto.png";
                ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute("class", "left");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18602, 91, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control116() {
            global::System.Web.UI.LiteralControl __ctrl;
                __ctrl = new System.Web.UI.LiteralControl(@"
                    Auto
                </div>
            ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18693, 64, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control114(global::System.Web.UI.Control __ctrl) {
            // The header template composes three children in order: the opening div literal,
            // Image5, and the closing caption literal.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control115();
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2 = this.__BuildControlImage5();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control116();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control118() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal is a plain div with class tab_header and the caption "Auto", with no
                // image, unlike the header that __BuildControl__control114 composes.
                __ctrl = new System.Web.UI.LiteralControl(@"
                <div class=""tab_header"">
                    Auto
                </div>
                 ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 18807, 111, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control120() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal opens a tableGeneral table whose single row holds lblJobType in the
                // left cell and ddlJTID in the right cell.
                __ctrl = new System.Web.UI.LiteralControl(@"
                    <table class=""tableGeneral"">
                        <tr>
                            <td class=""text_inline"">
                                ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 19041, 168, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblJobType() {
            global::System.Web.UI.WebControls.Label __ctrl;
                __ctrl = new System.Web.UI.WebControls.Label();
                // The label is stored in lblJobType so that code can show it together with
                // ddlJTID.
                this.lblJobType = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "lblJobType";
                __ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
                __ctrl.Text = "Job Type:";
                // A control with Visible set to false renders nothing to the browser, so this
                // label shows only after code sets Visible to true.
                __ctrl.Visible = false;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 19209, 91, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control121() {
            global::System.Web.UI.LiteralControl __ctrl;
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                            <td class=""text_inline_right"">
                                ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 19300, 129, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control123() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
                // Text is what the list shows, and Value is the string posted back and exposed as
                // SelectedValue. Here the value is "1".
                __ctrl.Text = "Scheduled Job";
                __ctrl.Value = "1";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control124() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
                // This item carries value "2". The values run "1" to "5" in the same order as the
                // items.
                __ctrl.Text = "Scheduled Job with GSClient Startup";
                __ctrl.Value = "2";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control125() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
                // This item carries value "3" and sits at index 2 of the list.
                __ctrl.Text = "On GSClient Startup";
                __ctrl.Value = "3";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control126() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
                // This item carries value "4" and sits at index 3 of the list.
                __ctrl.Text = "Create in GalraTro Enterprise GUI";
                __ctrl.Value = "4";
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control127() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
                __ctrl.Text = "Create and Keep Updated in GalraTro Enterprise GUI";
                __ctrl.Value = "5";
                // This is the only item with Selected set, so the list starts with SelectedValue
                // "5" and SelectedIndex 4. A DropDownList throws when more than one item is marked
                // selected, so this flag must stay on one item.
                __ctrl.Selected = true;
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control122(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            // The items are added in value order, so each index equals its value minus one. For
            // example, "On ... Startup" ends up at index 2 with value "3".
            global::System.Web.UI.WebControls.ListItem __ctrl1 = this.__BuildControl__control123();
            __ctrl.Add(__ctrl1);
            global::System.Web.UI.WebControls.ListItem __ctrl2 = this.__BuildControl__control124();
            __ctrl.Add(__ctrl2);
            global::System.Web.UI.WebControls.ListItem __ctrl3 = this.__BuildControl__control125();
            __ctrl.Add(__ctrl3);
            global::System.Web.UI.WebControls.ListItem __ctrl4 = this.__BuildControl__control126();
            __ctrl.Add(__ctrl4);
            global::System.Web.UI.WebControls.ListItem __ctrl5 = this.__BuildControl__control127();
            __ctrl.Add(__ctrl5);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.DropDownList __BuildControlddlJTID() {
            global::System.Web.UI.WebControls.DropDownList __ctrl;
                __ctrl = new System.Web.UI.WebControls.DropDownList();
                this.ddlJTID = __ctrl;
                __ctrl.TemplateControl = this;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "ddlJTID";
                // AutoPostBack submits the form as soon as the user picks another item. On that
                // postback SelectedIndexChanged fires if the posted value differs from the
                // previous one, and it runs SetFieldEnabled_FormCall.
                __ctrl.AutoPostBack = true;
                // The list is hidden, so it renders nothing and the user cannot change it. Its
                // selection stays at value "5" unless code changes it or shows the list.
                __ctrl.Visible = false;
                this.__BuildControl__control122(__ctrl.Items);
                // Removing the handler before adding it leaves exactly one subscription of
                // SetFieldEnabled_FormCall on this list.
                __ctrl.SelectedIndexChanged -= new System.EventHandler(base.SetFieldEnabled_FormCall);
                __ctrl.SelectedIndexChanged += new System.EventHandler(base.SetFieldEnabled_FormCall);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 19429, 820, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control128() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The markup closes the cell holding ddlJTID, its row and the job-type table.
                __ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                    </table>
                    ");
                __ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20249, 118, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control129() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal opens a second tableGeneral table for the schedule fields. Each row
                // pairs a label cell with an input cell.
                __ctrl = new System.Web.UI.LiteralControl(@"
                        <table class=""tableGeneral"">
                            <tr>
                                <td class=""text_inline"">
                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20437, 184, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabel2() {
            global::System.Web.UI.WebControls.Label __ctrl;
                __ctrl = new System.Web.UI.WebControls.Label();
                // Unlike most controls here, Label2 gets no TemplateControl assignment, but it is
                // skinned and stored in its field like the others.
                this.Label2 = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "Label2";
                __ctrl.Text = "First Time:";
                // Unit(250D, Pixel) renders as a 250px label cell, wider than the 150px used for
                // lblJobType.
                __ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20621, 73, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control130() {
            global::System.Web.UI.LiteralControl __ctrl;
                __ctrl = new System.Web.UI.LiteralControl(@"
                                </td>
                                <td class=""text_inline_right"">
                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20694, 141, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtFirstTime() {
            global::System.Web.UI.WebControls.TextBox __ctrl;
                // The box has no width, mask or validator here, so whatever the user types reaches
                // the server as raw text in txtFirstTime.Text.
                __ctrl = new System.Web.UI.WebControls.TextBox();
                this.txtFirstTime = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "txtFirstTime";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20835, 48, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control131() {
            global::System.Web.UI.LiteralControl __ctrl;
                __ctrl = new System.Web.UI.LiteralControl(@"
                                </td>
                            </tr>
                            <tr>
                                <td class=""text_inline"">
                                    ");
            // The markup closes the first-time row and opens the label cell of the frequency row.
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 20883, 204, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabel6() {
            global::System.Web.UI.WebControls.Label __ctrl;
                __ctrl = new System.Web.UI.WebControls.Label();
                this.Label6 = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "Label6";
                __ctrl.Text = "Frequency:";
                // Unit(30D, Pixel) gives this label a 30px width, much narrower than the other
                // label widths set here.
                __ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21087, 71, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control132() {
            global::System.Web.UI.LiteralControl __ctrl;
                // "Run job every" comes before txtFrequency, and __BuildControl__control133 puts
                // "minutes" after it, so the box reads as a number of minutes. For example, typing
                // 15 reads as every 15 minutes.
                __ctrl = new System.Web.UI.LiteralControl(@"
                                </td>
                                <td class=""text_inline_right"">Run job every
                                ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21158, 150, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtFrequency() {
            global::System.Web.UI.WebControls.TextBox __ctrl;
                __ctrl = new System.Web.UI.WebControls.TextBox();
                this.txtFrequency = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "txtFrequency";
                // Unit(60D, Pixel) renders the frequency box 60px wide.
                __ctrl.Width = new System.Web.UI.WebControls.Unit(60D, System.Web.UI.WebControls.UnitType.Pixel);
                __ctrl.CssClass = "=little_padding";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21308, 88, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control133() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal ends the frequency row with the word "minutes" and opens the
                // run-limit row.
                __ctrl = new System.Web.UI.LiteralControl(@"
                                    minutes
                                </td>
                            </tr>
                            <tr class=""text_inline"">
                                <td class=""text_inline"">
                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21396, 269, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabel4() {
            global::System.Web.UI.WebControls.Label __ctrl;
                __ctrl = new System.Web.UI.WebControls.Label();
                this.Label4 = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "Label4";
                // The trailing space inside the text is kept when the label renders, before the
                // closing cell tag.
                __ctrl.Text = "Limit Run Attempts: ";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21665, 69, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control134() {
            global::System.Web.UI.LiteralControl __ctrl;
                // "Run job only" comes before txtNumRuns, and __BuildControl__control135 follows
                // it with "times ('0' if no limit)", so the box holds a run count.
                __ctrl = new System.Web.UI.LiteralControl(@"
                                </td>
                                <td class=""text_inline_right"">
                                    Run job only
                                        ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21734, 195, true });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtNumRuns() {
            global::System.Web.UI.WebControls.TextBox __ctrl;
                __ctrl = new System.Web.UI.WebControls.TextBox();
                // The box is stored in txtNumRuns and, like the frequency box, takes free text
                // with no numeric check in this builder.
                this.txtNumRuns = __ctrl;
                __ctrl.ApplyStyleSheetSkin(this.Page);
                __ctrl.ID = "txtNumRuns";
                // This box uses the same 60px width as txtFrequency, so the two count boxes line
                // up.
                __ctrl.Width = new System.Web.UI.WebControls.Unit(60D, System.Web.UI.WebControls.UnitType.Pixel);
                __ctrl.CssClass = "=little_padding";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 21929, 86, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control135() {
            global::System.Web.UI.LiteralControl __ctrl;
                // The literal tells users that 0 means no limit, then closes the run-limit row and
                // opens the label cell of the next schedule row.
                __ctrl = new System.Web.UI.LiteralControl(@"
                                    times ('0' if no limit)
                                </td>
                            </tr>
                            <tr>
                                <td class=""text_inline"">
                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 22015, 265, true });
            return __ctrl;
        }
    }
}

#pragma warning restore 1591
