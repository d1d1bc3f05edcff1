/*
 * Builds the server-side control tree of the command line builder user control and hands it to the
 * page framework. FrameworkInitialize calls __BuildControlTree, which creates the top-level
 * controls in markup order and adds each one to the user control. Composite builders such as the
 * tab container and the command text panel call their own child builders the same way. Each
 * builder also stores its control in the matching member field, so the code-behind handlers can
 * reach it. Every builder passes a small array to __PageInspector_SetTraceData before returning,
 * and button and tab events are wired to handlers inherited from Web.command_line_builder.
 */
namespace ASP {
    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder {
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabContainer __BuildControlTabContainer1() {
            AjaxControlToolkit.TabContainer @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabContainer();
            // Assigning the field before any child is built lets the handlers and later code use
            // TabContainer1 even though it is still being filled.
            TabContainer1 = @__ctrl;
            // The stylesheet skin is applied before the explicit property assignments below, so
            // ID, CssClass and the other values set here win over anything the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TabContainer1";
            // Index 0 is the first panel added below (the one from __BuildControltbpnLeftFolder),
            // so that tab is selected on first render.
            @__ctrl.ActiveTabIndex = 0;
            @__ctrl.CssClass = "Tab";
            @__ctrl.ScrollBars = System.Web.UI.WebControls.ScrollBars.Auto;
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control19();
            // The same IParserAccessor is used for every child, so each one is appended to this
            // container's Controls collection in call order.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.LiteralControl __ctrl2;
            __ctrl2 = this.__BuildControl__control20();
            __parser.AddParsedSubObject(__ctrl2);
            AjaxControlToolkit.TabPanel __ctrl3;
            // The remaining builders follow one fixed rhythm: two literals, then a TabPanel. The
            // literals carry the whitespace and markup that sits between the panels.
            __ctrl3 = this.__BuildControltbpnLeftFolder();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.LiteralControl __ctrl4;
            __ctrl4 = this.__BuildControl__control30();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control31();
            __parser.AddParsedSubObject(__ctrl5);
            AjaxControlToolkit.TabPanel __ctrl6;
            __ctrl6 = this.__BuildControltbpnRightFolder();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control41();
            __parser.AddParsedSubObject(__ctrl7);
            System.Web.UI.LiteralControl __ctrl8;
            __ctrl8 = this.__BuildControl__control42();
            __parser.AddParsedSubObject(__ctrl8);
            AjaxControlToolkit.TabPanel __ctrl9;
            __ctrl9 = this.__BuildControltbpnGeneral();
            __parser.AddParsedSubObject(__ctrl9);
            System.Web.UI.LiteralControl __ctrl10;
            __ctrl10 = this.__BuildControl__control82();
            __parser.AddParsedSubObject(__ctrl10);
            System.Web.UI.LiteralControl __ctrl11;
            __ctrl11 = this.__BuildControl__control83();
            __parser.AddParsedSubObject(__ctrl11);
            AjaxControlToolkit.TabPanel __ctrl12;
            __ctrl12 = this.__BuildControltbpnlFilters();
            __parser.AddParsedSubObject(__ctrl12);
            System.Web.UI.LiteralControl __ctrl13;
            __ctrl13 = this.__BuildControl__control112();
            __parser.AddParsedSubObject(__ctrl13);
            System.Web.UI.LiteralControl __ctrl14;
            __ctrl14 = this.__BuildControl__control113();
            __parser.AddParsedSubObject(__ctrl14);
            AjaxControlToolkit.TabPanel __ctrl15;
            __ctrl15 = this.__BuildControltpnlAuto();
            __parser.AddParsedSubObject(__ctrl15);
            System.Web.UI.LiteralControl __ctrl16;
            __ctrl16 = this.__BuildControl__control206();
            __parser.AddParsedSubObject(__ctrl16);
            System.Web.UI.LiteralControl __ctrl17;
            __ctrl17 = this.__BuildControl__control207();
            __parser.AddParsedSubObject(__ctrl17);
            AjaxControlToolkit.TabPanel __ctrl18;
            __ctrl18 = this.__BuildControltpnlScripts();
            __parser.AddParsedSubObject(__ctrl18);
            System.Web.UI.LiteralControl __ctrl19;
            __ctrl19 = this.__BuildControl__control223();
            __parser.AddParsedSubObject(__ctrl19);
            System.Web.UI.LiteralControl __ctrl20;
            __ctrl20 = this.__BuildControl__control224();
            __parser.AddParsedSubObject(__ctrl20);
            AjaxControlToolkit.TabPanel __ctrl21;
            __ctrl21 = this.__BuildControltpnlAdnvanced();
            __parser.AddParsedSubObject(__ctrl21);
            System.Web.UI.LiteralControl __ctrl22;
            __ctrl22 = this.__BuildControl__control252();
            __parser.AddParsedSubObject(__ctrl22);
            System.Web.UI.LiteralControl __ctrl23;
            __ctrl23 = this.__BuildControl__control253();
            __parser.AddParsedSubObject(__ctrl23);
            AjaxControlToolkit.TabPanel __ctrl24;
            __ctrl24 = this.__BuildControltpnlLeftSide();
            __parser.AddParsedSubObject(__ctrl24);
            System.Web.UI.LiteralControl __ctrl25;
            __ctrl25 = this.__BuildControl__control263();
            __parser.AddParsedSubObject(__ctrl25);
            System.Web.UI.LiteralControl __ctrl26;
            __ctrl26 = this.__BuildControl__control264();
            __parser.AddParsedSubObject(__ctrl26);
            AjaxControlToolkit.TabPanel __ctrl27;
            __ctrl27 = this.__BuildControltpnlRightSide();
            __parser.AddParsedSubObject(__ctrl27);
            System.Web.UI.LiteralControl __ctrl28;
            __ctrl28 = this.__BuildControl__control274();
            __parser.AddParsedSubObject(__ctrl28);
            System.Web.UI.LiteralControl __ctrl29;
            __ctrl29 = this.__BuildControl__control275();
            __parser.AddParsedSubObject(__ctrl29);
            AjaxControlToolkit.TabPanel __ctrl30;
            // TabPanel1 is the tenth and last tab. Only one literal follows it, which is the
            // closing text before the container ends.
            __ctrl30 = this.__BuildControlTabPanel1();
            __parser.AddParsedSubObject(__ctrl30);
            System.Web.UI.LiteralControl __ctrl31;
            __ctrl31 = this.__BuildControl__control285();
            __parser.AddParsedSubObject(__ctrl31);
            // Detaching before attaching leaves exactly one btnNav_Click subscription, even if
            // this builder runs again on the same instance. Removing a handler that was never
            // added does nothing.
            @__ctrl.ActiveTabChanged -= new System.EventHandler(this.btnNav_Click);
            @__ctrl.ActiveTabChanged += new System.EventHandler(this.btnNav_Click);
            // The first element is the control just built. The last flag is false here, as for
            // every non-literal control in this file, and true for every literal.
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        2257,
                        48011,
                        false};
            // The static __PageInspector_SetTraceDataMethod field, resolved once when the type
            // initializes, is what this helper depends on.
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control286() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n<div>\r\n    <di" +
                    "v style=\"margin-left: 40%; margin-right: 40%; padding-top: 15px;\">\r\n        ");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50268,
                        102,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button __BuildControlbtnCapture() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            btnCapture = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "btnCapture";
            @__ctrl.Text = "Generate GSYNC Command";
            // Uses the same remove-then-add pattern as the tab container, so a rebuild cannot
            // attach btnCapture_Click twice.
            @__ctrl.Click -= new System.EventHandler(this.btnCapture_Click);
            @__ctrl.Click += new System.EventHandler(this.btnCapture_Click);
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50370,
                        102,
                        false};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control287() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n    </div>\r\n    ");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50472,
                        18,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control288() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n\r\n        <hr />\r\n        <di" +
                    "v align=\"center\">\r\n            ");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50552,
                        62,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtCommand() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            txtCommand = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtCommand";
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            // MultiLine mode renders the box as a textarea rather than a single-line input, which
            // is what lets the Height setting take effect.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(700D, System.Web.UI.WebControls.UnitType.Pixel);
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50614,
                        96,
                        false};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control289() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("<br />\r\n            ");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50710,
                        20,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button __BuildControlbtnParse() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            btnParse = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "btnParse";
            @__ctrl.Text = "Parse GSYNC Command";
            // Same detach-then-attach pattern, so btnParse_Click has a single subscription.
            @__ctrl.Click -= new System.EventHandler(this.btnParse_Click);
            @__ctrl.Click += new System.EventHandler(this.btnParse_Click);
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50730,
                        95,
                        false};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control290() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("<br />\r\n            <br />\r\n    " +
                    "    </div>\r\n\r\n    ");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50825,
                        50,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlpnlCommandText() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            pnlCommandText = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "pnlCommandText";
            // Set here rather than later, so the panel is hidden by default on every request
            // unless a handler or saved view state shows it.
            @__ctrl.Visible = false;
            // The children are added in order: opening markup, txtCommand, a line break, btnParse,
            // then closing markup. The literals open and close the wrapper div, so they must stay
            // around the two controls.
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control288();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.TextBox __ctrl2;
            __ctrl2 = this.__BuildControltxtCommand();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control289();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.WebControls.Button __ctrl4;
            __ctrl4 = this.__BuildControlbtnParse();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control290();
            __parser.AddParsedSubObject(__ctrl5);
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50490,
                        397,
                        false};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control291() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n</div>\r\n");
            object[] __PageInspector_Setup_0 = 
                    new object[] {
                        @__ctrl,
                        null,
                        50887,
                        10,
                        true};
            __PageInspector_SetTraceData(__PageInspector_Setup_0);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(usercontrols_command_line_builder_ascx @__ctrl) {
            AjaxControlToolkit.ToolkitScriptManager __ctrl1;
            // Added first, so the script manager comes ahead of the AjaxControlToolkit tab
            // container that relies on it. Moving it after TabContainer1 would break that order.
            __ctrl1 = this.__BuildControlToolkitScriptManager1();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.LiteralControl __ctrl2;
            __ctrl2 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control3();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.LiteralControl __ctrl4;
            __ctrl4 = this.__BuildControl__control4();
            __parser.AddParsedSubObject(__ctrl4);
            // pnlLeftover is built before the form fields, so it renders above the action
            // dropdown.
            System.Web.UI.WebControls.Panel __ctrl5;
            __ctrl5 = this.__BuildControlpnlLeftover();
            __parser.AddParsedSubObject(__ctrl5);
            System.Web.UI.LiteralControl __ctrl6;
            __ctrl6 = this.__BuildControl__control9();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control10();
            __parser.AddParsedSubObject(__ctrl7);
            // ddlAction precedes the job name and description rows, following the literal that
            // introduces it.
            System.Web.UI.WebControls.DropDownList __ctrl8;
            __ctrl8 = this.__BuildControlddlAction();
            __parser.AddParsedSubObject(__ctrl8);
            System.Web.UI.LiteralControl __ctrl9;
            __ctrl9 = this.__BuildControl__control14();
            __parser.AddParsedSubObject(__ctrl9);
            System.Web.UI.WebControls.Label __ctrl10;
            __ctrl10 = this.__BuildControllblJobName();
            __parser.AddParsedSubObject(__ctrl10);
            System.Web.UI.LiteralControl __ctrl11;
            __ctrl11 = this.__BuildControl__control15();
            __parser.AddParsedSubObject(__ctrl11);
            System.Web.UI.WebControls.TextBox __ctrl12;
            __ctrl12 = this.__BuildControltxtJobName();
            __parser.AddParsedSubObject(__ctrl12);
            System.Web.UI.LiteralControl __ctrl13;
            __ctrl13 = this.__BuildControl__control16();
            __parser.AddParsedSubObject(__ctrl13);
            System.Web.UI.WebControls.Label __ctrl14;
            __ctrl14 = this.__BuildControllblDescription();
            __parser.AddParsedSubObject(__ctrl14);
            System.Web.UI.LiteralControl __ctrl15;
            __ctrl15 = this.__BuildControl__control17();
            __parser.AddParsedSubObject(__ctrl15);
            System.Web.UI.WebControls.TextBox __ctrl16;
            __ctrl16 = this.__BuildControltxtDescription();
            __parser.AddParsedSubObject(__ctrl16);
            System.Web.UI.LiteralControl __ctrl17;
            __ctrl17 = this.__BuildControl__control18();
            __parser.AddParsedSubObject(__ctrl17);
            // The tab container is built only after the job name and description fields, so it
            // renders below them. Its own builder adds all ten panels before it returns here.
            AjaxControlToolkit.TabContainer __ctrl18;
            __ctrl18 = this.__BuildControlTabContainer1();
            __parser.AddParsedSubObject(__ctrl18);
            System.Web.UI.LiteralControl __ctrl19;
            __ctrl19 = this.__BuildControl__control286();
            __parser.AddParsedSubObject(__ctrl19);
            // The capture button is added directly to the user control, outside the tab container,
            // between the 286 and 287 literals that wrap it in its div.
            System.Web.UI.WebControls.Button __ctrl20;
            __ctrl20 = this.__BuildControlbtnCapture();
            __parser.AddParsedSubObject(__ctrl20);
            System.Web.UI.LiteralControl __ctrl21;
            __ctrl21 = this.__BuildControl__control287();
            __parser.AddParsedSubObject(__ctrl21);
            // The command text panel comes after the capture button, so when it is shown it
            // appears below that button.
            System.Web.UI.WebControls.Panel __ctrl22;
            __ctrl22 = this.__BuildControlpnlCommandText();
            __parser.AddParsedSubObject(__ctrl22);
            System.Web.UI.LiteralControl __ctrl23;
            __ctrl23 = this.__BuildControl__control291();
            __parser.AddParsedSubObject(__ctrl23);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
        /// <summary>
        /// Resolved once per type by name through __PageInspector_LoadHelper. Every builder's call
        /// to __PageInspector_SetTraceData shares this single lookup.
        /// </summary>
        private static System.Reflection.MethodInfo __PageInspector_SetTraceDataMethod = __PageInspector_LoadHelper("SetTraceData");
    }
}
namespace __ASP {
    
    
    /// <summary>
    /// Holds a factory method that creates the user control without going through a public
    /// constructor path of its own.
    /// </summary>
    internal class FastObjectFactory_app_web_3vyauk5j {
        /// <summary>
        /// The private constructor stops instances of the factory class itself. Its only member is
        /// used statically.
        /// </summary>
        private FastObjectFactory_app_web_3vyauk5j() {
        }
        /// <summary>
        /// Returns a new, unparented user control each time it is called. The control tree is built
        /// when the framework later runs FrameworkInitialize, not here.
        /// </summary>
        private static object Create_ASP_usercontrols_command_line_builder_ascx() {
            return new ASP.usercontrols_command_line_builder_ascx();
        }
    }
}
