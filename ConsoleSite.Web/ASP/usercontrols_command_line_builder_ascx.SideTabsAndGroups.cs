/*
 * Builds the controls for four AJAX Control Toolkit tab panels on the command line builder user
 * control: an advanced tab, left-side and right-side tabs that each hold a folder options user
 * control inside an update panel, and a groups tab that holds a check box list inside an update
 * panel. Each TabPanel builder wires a header template and a content template to delegate methods.
 * When a template is instantiated, its method calls smaller builders and appends their results
 * through IParserAccessor.AddParsedSubObject in a fixed order: opening markup, control, closing
 * markup. Builders for named controls store them in instance fields such as tpnlLeftSide,
 * pnlLeftSide, folderoptionsLeft and chkGroup, so the rest of the class can reach them after the
 * templates have run. Every method that returns a control first passes it to
 * __PageInspector_SetTraceData.
 */
namespace ASP {
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;


    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder {

        /// <summary>
        /// Creates the tpnlAdnvanced tab panel and attaches __BuildControl__control225 as its
        /// header template and __BuildControl__control228 as its content template. Neither delegate
        /// runs here, because CompiledTemplateBuilder only calls it when the TabPanel instantiates
        /// the template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabPanel __BuildControltpnlAdnvanced() {

            AjaxControlToolkit.TabPanel @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabPanel();
            // Stores the panel in the field before any property is set, so the field refers to the
            // same instance the caller adds to the tree.
            this.tpnlAdnvanced = @__ctrl;
            // Applies the page's style sheet theme first, so the ID and Visible values assigned
            // afterwards take precedence over any skin values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control225));
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control228));
            @__ctrl.ID = "tpnlAdnvanced";
            @__ctrl.Visible = true;
            // Registers the control with a fixed number pair and a flag. In this class the flag is
            // false for server controls and true for plain literal markup.
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 41599, 5788, false });
            return @__ctrl;
        }

        /// <summary>
        /// Returns a literal made only of line breaks and indentation, which keeps spacing between
        /// tabs in the rendered HTML. Unlike the literals added by the template methods below, it
        /// leaves TemplateControl unset.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control252() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"


        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47387, 14, true });
            return @__ctrl;
        }

        /// <summary>
        /// Returns another whitespace-only literal. Like the one above, it does not set
        /// TemplateControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control253() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47420, 10, true });
            return @__ctrl;
        }

        /// <summary>
        /// Opens the header div for the left-side tab. The div stays open here and is closed by the
        /// literal from __BuildControl__control256, so the two must always be added as a pair.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control255() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                <div>
                    ");
            // Binds the literal to this user control, as every literal added inside a template
            // here does, so it resolves against this control rather than the template container.
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47524, 45, true });
            return @__ctrl;
        }

        /// <summary>
        /// Builds Image8, the icon in the left-side tab header, and stores it in the Image8 field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage8() {

            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            this.Image8 = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Applies the theme skin before the explicit ID, ImageUrl and class, so those explicit
            // values win over the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image8";
            // The leading tilde is resolved against the application root when the image renders,
            // so the path does not depend on the page's folder. The class goes through
            // IAttributeAccessor, so it is written as a raw HTML attribute and not through
            // CssClass.
            @__ctrl.ImageUrl = "~/images/galratro/folder_left_edit.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47569, 103, false });
            return @__ctrl;
        }

        /// <summary>
        /// Supplies the "Left Options" caption and closes the div opened by
        /// __BuildControl__control255.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control256() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    Left Options
                </div>
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47672, 72, true });
            return @__ctrl;
        }

        /// <summary>
        /// Fills the left-side tab's header template in document order: the opening div, then
        /// Image8, then the caption with the closing tag. Reordering these calls would place the
        /// image outside the div or break the nesting of the markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control254(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control255();
            // Casts the template container once and reuses it for all three appends, so children
            // are added in call order.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2 = this.__BuildControlImage8();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control256();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Starts the left-side tab's content with a tab_header caption div. The trailing
        /// indentation leads into the update panel that __BuildControl__control257 adds next.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control258() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                <div class=""tab_header"">
                    Left Options
                </div>
                ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47792, 118, true });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace placed before the folder options control inside pnlLeftSide's template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control260() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48024, 22, true });
            return @__ctrl;
        }

        /// <summary>
        /// Creates the left-hand folder options user control directly with new and stores it in
        /// folderoptionsLeft.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_folder_options_ascx __BuildControlfolderoptionsLeft() {

            usercontrols_folder_options_ascx @__ctrl;
            @__ctrl = new usercontrols_folder_options_ascx();
            this.folderoptionsLeft = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "folderoptionsLeft";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48046, 59, false });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace placed after the folder options control inside pnlLeftSide's template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control261() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48105, 22, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for pnlLeftSide. It surrounds folderoptionsLeft with whitespace
        /// literals. The UpdatePanel calls this method when it instantiates its ContentTemplate, so
        /// folderoptionsLeft is created at that point and not when pnlLeftSide is constructed.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control259(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control260();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            usercontrols_folder_options_ascx __ctrl2 = this.__BuildControlfolderoptionsLeft();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control261();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates the pnlLeftSide update panel that wraps the left-hand folder options and stores
        /// it in the field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel __BuildControlpnlLeftSide() {

            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.pnlLeftSide = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Attaches the template by delegate. Its children are built later, when the panel
            // instantiates the template.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control259));
            @__ctrl.ID = "pnlLeftSide";
            // In Conditional mode the panel only re-renders during an asynchronous postback if one
            // of its own children or triggers caused it, or if code calls its Update method. A
            // postback from another panel leaves this one untouched.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47910, 271, false });
            return @__ctrl;
        }

        /// <summary>
        /// Closing indentation placed after pnlLeftSide in the left-side tab content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control262() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48181, 14, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for tpnlLeftSide. It adds the caption markup, then the pnlLeftSide
        /// update panel, then trailing whitespace, so the caption renders above the panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control257(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control258();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlpnlLeftSide();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control262();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates the left-side tab panel. Its header comes from __BuildControl__control254 and
        /// its body from __BuildControl__control257. Neither runs until the tab instantiates its
        /// templates.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabPanel __BuildControltpnlLeftSide() {

            AjaxControlToolkit.TabPanel @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabPanel();
            this.tpnlLeftSide = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control254));
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control257));
            @__ctrl.ID = "tpnlLeftSide";
            @__ctrl.Visible = true;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 47430, 809, false });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace-only literal without TemplateControl set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control263() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48239, 10, true });
            return @__ctrl;
        }

        /// <summary>
        /// Another whitespace-only literal without TemplateControl set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control264() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48269, 10, true });
            return @__ctrl;
        }

        /// <summary>
        /// Opens the header div for the right-side tab. It is closed by the literal from
        /// __BuildControl__control267.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control266() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                <div>
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48373, 45, true });
            return @__ctrl;
        }

        /// <summary>
        /// Builds Image9 for the right-side tab header and stores it in the Image9 field. It uses
        /// the same image path and class as Image8 on the left-side tab.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage9() {

            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            this.Image9 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image9";
            @__ctrl.ImageUrl = "~/images/galratro/folder_left_edit.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48418, 103, false });
            return @__ctrl;
        }

        /// <summary>
        /// Supplies the "Right Options" caption and closes the header div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control267() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                     Right Options
                </div>
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48521, 74, true });
            return @__ctrl;
        }

        /// <summary>
        /// Fills the right-side tab's header template with the opening div, Image9 and the caption,
        /// in that order, which mirrors the left-side header.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control265(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control266();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2 = this.__BuildControlImage9();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control267();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Starts the right-side tab's content with a tab_header caption div, ahead of the
        /// pnlRightSide update panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control269() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                <div class=""tab_header"">
                    Right Options
                </div>
                ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48643, 119, true });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace placed before folderoptionsRight inside pnlRightSide's template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control271() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48878, 22, true });
            return @__ctrl;
        }

        /// <summary>
        /// Creates a second, separate folder options user control for the right-hand side and
        /// stores it in folderoptionsRight. Its distinct ID keeps its child control IDs apart from
        /// those of folderoptionsLeft.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_folder_options_ascx __BuildControlfolderoptionsRight() {

            usercontrols_folder_options_ascx @__ctrl;
            @__ctrl = new usercontrols_folder_options_ascx();
            this.folderoptionsRight = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "folderoptionsRight";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48900, 60, false });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace placed after folderoptionsRight inside pnlRightSide's template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control272() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48960, 22, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for pnlRightSide. folderoptionsRight is only created when the panel
        /// instantiates this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control270(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control271();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            usercontrols_folder_options_ascx __ctrl2 = this.__BuildControlfolderoptionsRight();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control272();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates the pnlRightSide update panel in Conditional mode, so it refreshes independently
        /// of pnlLeftSide during asynchronous postbacks.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel __BuildControlpnlRightSide() {

            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.pnlRightSide = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control270));
            @__ctrl.ID = "pnlRightSide";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48762, 274, false });
            return @__ctrl;
        }

        /// <summary>
        /// Closing indentation placed after pnlRightSide in the right-side tab content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control273() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49036, 14, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for tpnlRightSide: the caption markup, then pnlRightSide, then trailing
        /// whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control268(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control269();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlpnlRightSide();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control273();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates the right-side tab panel with header __BuildControl__control265 and body
        /// __BuildControl__control268, and stores it in tpnlRightSide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabPanel __BuildControltpnlRightSide() {

            AjaxControlToolkit.TabPanel @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabPanel();
            this.tpnlRightSide = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control265));
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control268));
            @__ctrl.ID = "tpnlRightSide";
            @__ctrl.Visible = true;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 48279, 815, false });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace-only literal without TemplateControl set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control274() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"


                ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49094, 22, true });
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace-only literal without TemplateControl set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control275() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49131, 10, true });
            return @__ctrl;
        }

        /// <summary>
        /// Opens the header div for the groups tab. The literal from __BuildControl__control278
        /// closes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control277() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                <div>
                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49231, 45, true });
            return @__ctrl;
        }

        /// <summary>
        /// Builds Image10, the groups icon in the groups tab header, and stores it in the Image10
        /// field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage10() {

            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            this.Image10 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image10";
            @__ctrl.ImageUrl = "~/images/galratro/group.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49276, 93, false });
            return @__ctrl;
        }

        /// <summary>
        /// Supplies the "Groups" caption and closes the header div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control278() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    Groups
                </div>
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49369, 66, true });
            return @__ctrl;
        }

        /// <summary>
        /// Header template for TabPanel1: the opening div, Image10 and the caption, appended in
        /// render order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control276(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control277();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2 = this.__BuildControlImage10();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control278();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Whitespace placed before UpdatePanel3 in the groups tab content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control280() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49485, 18, true });
            return @__ctrl;
        }

        /// <summary>
        /// Opens the groups content: a tab_header caption, then a tableGeneral table with one row
        /// and one cell left open. The cell, row and table are closed by the literal from
        /// __BuildControl__control283, so chkGroup must be appended between the two.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control282() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    <div class=""tab_header"">
                        Groups
                    </div>
                        <table class=""tableGeneral"">
                        <tr>
                            <td>
                                ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49632, 258, true });
            return @__ctrl;
        }

        /// <summary>
        /// Creates the chkGroup check box list and stores it in the field. No items or data source
        /// are set here, so it renders with whatever items are added to the field before rendering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBoxList __BuildControlchkGroup() {

            System.Web.UI.WebControls.CheckBoxList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBoxList();
            this.chkGroup = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID is set after the skin is applied, so it keeps this value.
            @__ctrl.ID = "chkGroup";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49890, 49, false });
            return @__ctrl;
        }

        /// <summary>
        /// Closes the cell, row and table opened by __BuildControl__control282, then adds trailing
        /// whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control283() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                            </td>
                        </tr>
                    </table>

                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49939, 120, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for UpdatePanel3. The order opening markup, chkGroup, closing markup
        /// keeps the check box list inside the table cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control281(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control282();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.CheckBoxList __ctrl2 = this.__BuildControlchkGroup();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control283();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates UpdatePanel3 around the groups table and stores it in the field. chkGroup is
        /// only created once this panel instantiates its template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanel3() {

            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.UpdatePanel3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control281));
            @__ctrl.ID = "UpdatePanel3";
            @__ctrl.Visible = true;
            // Conditional mode lets the groups list refresh on its own asynchronous postbacks
            // without re-rendering the left and right panels.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49503, 675, false });
            return @__ctrl;
        }

        /// <summary>
        /// Closing indentation placed after UpdatePanel3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control284() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
            ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 50178, 14, true });
            return @__ctrl;
        }

        /// <summary>
        /// Content template for TabPanel1: leading whitespace, UpdatePanel3, trailing whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control279(System.Web.UI.Control __ctrl) {

            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control280();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlUpdatePanel3();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control284();
            __parser.AddParsedSubObject(__ctrl3);
        }

        /// <summary>
        /// Creates TabPanel1, the groups tab, with header __BuildControl__control276 and content
        /// __BuildControl__control279, and stores it in the TabPanel1 field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabPanel __BuildControlTabPanel1() {

            AjaxControlToolkit.TabPanel @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabPanel();
            this.TabPanel1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control276));
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control279));
            @__ctrl.ID = "TabPanel1";
            @__ctrl.Visible = true;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 49141, 1095, false });
            return @__ctrl;
        }

        /// <summary>
        /// Final whitespace-only literal. Like the others outside templates, it does not set
        /// TemplateControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control285() {

            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"




    ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 50236, 12, true });
            return @__ctrl;
        }
    }
}
