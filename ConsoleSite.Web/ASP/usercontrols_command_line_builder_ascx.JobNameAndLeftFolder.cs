/*
 * Builds the fixed control tree of a command-line builder user control: a heading, a hidden panel
 * that reports the unparsed leftovers of a command, a hidden action drop-down, job name and
 * description inputs, and header and content templates for left and right folder tabs, each
 * holding a folder-builder user control. Each builder method creates one control, stores it in its
 * field, applies the page's stylesheet skin, sets its ID and properties, and returns it. Container
 * methods call child builders in markup order and append each result through IParserAccessor, so
 * the order of calls is the order of rendering. Template methods run only when their template is
 * instantiated into a container, not when this control is constructed. Each built control other
 * than the list items is passed to an optional trace helper found by reflection; when that helper
 * cannot be loaded, the reporting step does nothing and building is unaffected.
 */
namespace ASP {
    using System;
    using System.Drawing;
    using System.Security.Cryptography.X509Certificates;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using AjaxControlToolkit;

    
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder {
        
        /// <summary>
        /// Static, so one value is shared by every instance in the application domain; the
        /// constructor sets it to true on the first construction, and later constructions find it
        /// already true and leave it alone.
        /// </summary>
        static bool __initialized;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_command_line_builder_ascx() {
            // Records the app-relative path of the .ascx markup this class stands for; it is
            // assigned in the constructor, so it is in place before any instance method builds
            // children.
            this.AppRelativeVirtualPath = "~/UserControls/command-line-builder.ascx";
            // The assignment runs only while the flag is still false, so repeated constructions
            // never change it again.
            if ((global::ASP.usercontrols_command_line_builder_ascx.__initialized == false)) {
                global::ASP.usercontrols_command_line_builder_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Casts the request's profile object to DefaultProfile on every access; a null profile
        /// comes back as null, while a profile object of another type makes the cast throw
        /// InvalidCastException.
        /// </summary>
        protected global::System.Web.Profile.DefaultProfile Profile {
            get {
                return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        /// <summary>
        /// Reads the HttpApplication handling the current request from the live HttpContext on each
        /// access; nothing is cached on this control.
        /// </summary>
        protected global::System.Web.HttpApplication ApplicationInstance {
            get {
                return this.Context.ApplicationInstance;
            }
        }
        
        /// <summary>
        /// Creates the toolkit script manager that the UpdatePanel and tab panels below depend on.
        /// EnablePartialRendering = true lets UpdatePanel regions refresh through asynchronous
        /// postbacks instead of full page reloads. A page may hold only one script manager, so
        /// placing this control on a page that already has one makes the framework throw.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.ToolkitScriptManager __BuildControlToolkitScriptManager1() {
            AjaxControlToolkit.ToolkitScriptManager @__ctrl;
            @__ctrl = new AjaxControlToolkit.ToolkitScriptManager();
            ToolkitScriptManager1 = @__ctrl;
            // The skin is applied before the ID and properties are assigned, so every value set
            // after this line overrides the matching skin value rather than being replaced by it;
            // the same order is kept in each builder below.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.EnablePartialRendering = true;
            @__ctrl.ID = "ToolkitScriptManager1";
            // Only indexes 0, 2, 3 and 4 are filled, leaving index 1 null. The whole array goes
            // unchanged to the trace helper, and this class does not read the numbers itself.
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 421;
            pageInspectorParameters[3] = 127;
            pageInspectorParameters[4] = false;
            // Reports the control when a trace helper was found; otherwise nothing happens, so the
            // returned control is the same either way.
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Resolves the trace helper type from its assembly-qualified name and returns its public
        /// method of the given name. Type.GetType is called with throwOnError and ignoreCase both
        /// false, so a missing assembly or type yields null instead of an exception, and this
        /// method then returns null. GetMethod also returns null when no public method has that
        /// name, so callers must be ready for null in both cases.
        /// </summary>
        private static System.Reflection.MethodInfo __PageInspector_LoadHelper(string helperName) {
            System.Type helperType = System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microso" +
                    "ft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, Pu" +
                    "blicKeyToken=b03f5f7f11d50a3a", false, false);
            if ((helperType != null)) {
                return helperType.GetMethod(helperName);
            }
            return null;
        }
        
        /// <summary>
        /// Forwards the parameter array to the cached helper method as a static call, since the
        /// target passed to Invoke is null. The null check lets every builder call this without
        /// checking first: when the helper could not be loaded, no trace data is recorded and
        /// building goes on.
        /// </summary>
        private void __PageInspector_SetTraceData(object[] parameters) {
            if ((global::ASP.usercontrols_command_line_builder_ascx.__PageInspector_SetTraceDataMethod != null)) {
                global::ASP.usercontrols_command_line_builder_ascx.__PageInspector_SetTraceDataMethod.Invoke(null, parameters);
            }
        }
        
        /// <summary>
        /// Literal controls carry raw markup text between server controls and render it verbatim,
        /// taking no skin and no ID; this one holds only a line break.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control2() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 548;
            pageInspectorParameters[3] = 2;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control3() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n<h1>GalraTro Command Line Builder</h1>\r\n\r\n");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 577;
            pageInspectorParameters[3] = 44;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control4() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 642;
            pageInspectorParameters[3] = 2;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Indentation placed first inside pnlLeftover, ahead of the error icon.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control5() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n    ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 703;
            pageInspectorParameters[3] = 6;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Error icon shown at the start of the leftover panel; because it sits inside pnlLeftover,
        /// it renders only when that panel is visible.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlimgError() {
            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            imgError = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "imgError";
            @__ctrl.ImageUrl = "~/images/galratro/error.png";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 709;
            pageInspectorParameters[3] = 81;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Indentation between the error icon and the leftover label inside pnlLeftover.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control6() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n    ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 790;
            pageInspectorParameters[3] = 6;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption above txtLeftover that introduces the unparsed remainder of a command. Font
        /// size, red colour and italic style are set after the skin, so they take precedence over
        /// any skin values for this label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblLeftover() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            lblLeftover = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblLeftover";
            @__ctrl.Text = "The following parts of your command were not parsed:";
            @__ctrl.Font.Size = System.Web.UI.WebControls.FontUnit.Medium;
            @__ctrl.ForeColor = System.Drawing.Color.Red;
            @__ctrl.Font.Italic = true;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 796;
            pageInspectorParameters[3] = 159;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Line break that puts txtLeftover on its own line beneath the caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control7() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("<br />\r\n    ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 955;
            pageInspectorParameters[3] = 12;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Multi-line box, 700 by 75 pixels, that starts empty. Being read-only, users can see but
        /// not edit it, and the TextBox does not load posted values while ReadOnly is true, so its
        /// Text comes only from server code or view state.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtLeftover() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            txtLeftover = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtLeftover";
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(75D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(700D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            @__ctrl.ReadOnly = true;
            @__ctrl.Text = "";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 967;
            pageInspectorParameters[3] = 120;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Trailing line break; it is the last child added to pnlLeftover.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control8() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1087;
            pageInspectorParameters[3] = 2;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the panel grouping the error icon, caption and leftover text box. It starts
        /// hidden, and hiding the panel also hides every child added below, so nothing in it
        /// renders until server code sets Visible to true. Children are added in markup order:
        /// indentation, icon, indentation, caption, line break, text box, line break; reordering
        /// the calls reorders the output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlpnlLeftover() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            pnlLeftover = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "pnlLeftover";
            @__ctrl.Visible = false;
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control5();
            // The cast exposes AddParsedSubObject, which appends each child to the panel's
            // Controls collection in the order it is called.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2;
            __ctrl2 = this.__BuildControlimgError();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control6();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.WebControls.Label __ctrl4;
            __ctrl4 = this.__BuildControllblLeftover();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control7();
            __parser.AddParsedSubObject(__ctrl5);
            System.Web.UI.WebControls.TextBox __ctrl6;
            __ctrl6 = this.__BuildControltxtLeftover();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control8();
            __parser.AddParsedSubObject(__ctrl7);
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 644;
            pageInspectorParameters[3] = 457;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control9() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1101;
            pageInspectorParameters[3] = 2;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens a div with class job_name_div and indents the control that follows it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control10() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n<div class=\"job_name_div\">\r\n    ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1175;
            pageInspectorParameters[3] = 34;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// First list option: shows 'Analyze and Sync', carries the value '/sync', and is
        /// preselected, so SelectedValue is '/sync' until the user or code picks the other option.
        /// List items are neither skinned, given IDs nor reported to the trace helper.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "/sync";
            @__ctrl.Selected = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Second option, shown as 'Analyze Only' with value '/analyze'; it is not preselected.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control13() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze Only";
            @__ctrl.Value = "/analyze";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the item collection it is given in place instead of returning a new list. Items
        /// keep the order they are added in, so '/sync' is index 0 and '/analyze' is index 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control11(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control12();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control13();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Action selector whose two values are command switches. It is built hidden, so it does
        /// not render and the user cannot change its choice until code makes it visible; while
        /// hidden, its SelectedValue stays '/sync' from the preselected first item.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlAction() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            ddlAction = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlAction";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(20D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Font.Size = System.Web.UI.WebControls.FontUnit.Small;
            @__ctrl.Visible = false;
            // Passes the live Items collection so the helper adds the two options directly to this
            // drop-down, after the styling above has been applied.
            this.__BuildControl__control11(@__ctrl.Items);
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1209;
            pageInspectorParameters[3] = 282;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes a div, then opens a second job_name_div holding a table whose first row and cell
        /// receive the job-name caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control14() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n<div class =\"job_name_div\">\r\n    <table class=\"tableGeneral\">\r\n       " +
                    " <tr>\r\n            <td>\r\n                ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1491;
            pageInspectorParameters[3] = 123;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for txtJobName in the table's first cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblJobName() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            lblJobName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblJobName";
            @__ctrl.Text = "Job Name:";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1614;
            pageInspectorParameters[3] = 62;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the caption cell and opens the cell for the job-name text box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control15() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n            </td>\r\n            <td>\r\n                ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1676;
            pageInspectorParameters[3] = 55;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Free-text input for the job name, 250 pixels wide with a gray double border; no length
        /// limit or validator is attached here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtJobName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            txtJobName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtJobName";
            @__ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Double;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.BorderColor = System.Drawing.Color.Gray;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1731;
            pageInspectorParameters[3] = 100;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Ends the first row and opens a second row whose first cell holds the description
        /// caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control16() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n            </td>\r\n        </tr>\r\n        <tr>\r\n            <td>\r\n           " +
                    "      ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1831;
            pageInspectorParameters[3] = 85;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for txtDescription; its text begins with a space.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblDescription() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            lblDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblDescription";
            @__ctrl.Text = " Job Description:";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1916;
            pageInspectorParameters[3] = 74;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the caption cell and opens the description input cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control17() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n            </td>\r\n            <td>\r\n                  ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 1990;
            pageInspectorParameters[3] = 57;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description input styled the same as txtJobName, 250 pixels wide with a gray double
        /// border, so both inputs line up in the table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            txtDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtDescription";
            @__ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Double;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.BorderColor = System.Drawing.Color.Gray;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2047;
            pageInspectorParameters[3] = 104;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the description cell, the table and its div, then adds a line break and opens the
        /// main_div_control1 container for the folder tabs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control18() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n            </td>\r\n        <tr>\r\n    </table>\r\n</div>\r\n\r\n\r\n<br />\r\n<div c" +
                    "lass=\"main_div_control1\">\r\n    ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2151;
            pageInspectorParameters[3] = 106;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace only; it renders as the blank line and indentation in the output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control19() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n      \r\n        ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2396;
            pageInspectorParameters[3] = 18;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control20() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2433;
            pageInspectorParameters[3] = 10;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens the div around the left tab's header icon and caption. Controls built inside
        /// templates get TemplateControl set to this user control, tying them to it as owner
        /// whichever container instantiates the template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control22() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2538;
            pageInspectorParameters[3] = 45;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Left-folder icon in the tab header. The raw 'class' attribute is written through
        /// IAttributeAccessor, so it renders as a plain HTML attribute instead of going through
        /// CssClass.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage1() {
            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            Image1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image1";
            @__ctrl.ImageUrl = "~/images/galratro/folder_left.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2583;
            pageInspectorParameters[3] = 98;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the 'Left Folder' caption and closes the header div opened by control22.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control23() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    Left Folder\r\n                </div>\r\n            ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2681;
            pageInspectorParameters[3] = 71;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Header template for the left tab. When the tab panel instantiates HeaderTemplate it
        /// passes a container, and this method adds the opening div, the icon and the caption to it
        /// in that order. Each instantiation builds new controls and reassigns Image1 to the newest
        /// icon.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control21(System.Web.UI.Control @__ctrl) {
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control22();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2;
            __ctrl2 = this.__BuildControlImage1();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control23();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        /// <summary>
        /// Indentation before UpdatePanel1 inside the left tab's content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control25() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2802;
            pageInspectorParameters[3] = 18;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders the left tab's inner header and opens the fileSystem div for folderbuilderLeft;
        /// control28 closes that div once the folder builder has been added.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control27() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    <div class=\"tab_header\">\r\n                        Left Folder\r\n    " +
                    "                </div>\r\n                    <div class=\"fileSystem\">          " +
                    "                  \r\n                        ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2934;
            pageInspectorParameters[3] = 211;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the left folder-builder user control with new. InitializeAsUserControl ties it
        /// to this page and runs its framework initialization, which a control created with new
        /// does not otherwise get; the ID is set once that has run.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_folder_builder_ascx __BuildControlfolderbuilderLeft() {
            usercontrols_folder_builder_ascx @__ctrl;
            @__ctrl = new usercontrols_folder_builder_ascx();
            folderbuilderLeft = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "folderbuilderLeft";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3145;
            pageInspectorParameters[3] = 59;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the fileSystem div that wraps folderbuilderLeft.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control28() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3204;
            pageInspectorParameters[3] = 50;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanel1: adds the inner header with its opening div, the left
        /// folder builder and the closing div, in that order. Because it runs when the panel
        /// instantiates its template, folderbuilderLeft refers to the instance from the latest
        /// instantiation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control26(System.Web.UI.Control @__ctrl) {
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control27();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            usercontrols_folder_builder_ascx __ctrl2;
            __ctrl2 = this.__BuildControlfolderbuilderLeft();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control28();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        /// <summary>
        /// Wraps the left folder builder so its region can refresh through a partial postback. With
        /// UpdateMode Conditional, the panel re-renders on an asynchronous postback only when one
        /// of its own child controls triggers it, since ChildrenAsTriggers defaults to true, or
        /// when server code calls Update(); other asynchronous postbacks leave its content as it
        /// was.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanel1() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            UpdatePanel1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            // CompiledTemplateBuilder wraps control26 so the panel can call it with its own
            // content container when it creates its children.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control26));
            @__ctrl.ID = "UpdatePanel1";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2820;
            pageInspectorParameters[3] = 488;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Indentation after UpdatePanel1 inside the left tab's content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control29() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n            ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3308;
            pageInspectorParameters[3] = 14;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for the left tab: indentation, UpdatePanel1, indentation. UpdatePanel1
        /// and everything inside it are built only when the tab panel instantiates this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control24(System.Web.UI.Control @__ctrl) {
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control25();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.UpdatePanel __ctrl2;
            __ctrl2 = this.__BuildControlUpdatePanel1();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control29();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        /// <summary>
        /// Tab for the left folder: HeaderTemplate draws the icon caption through control21, and
        /// ContentTemplate holds the update panel through control24. Visible is set true after the
        /// skin is applied, so a skin value cannot hide the tab.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private AjaxControlToolkit.TabPanel __BuildControltbpnLeftFolder() {
            AjaxControlToolkit.TabPanel @__ctrl;
            @__ctrl = new AjaxControlToolkit.TabPanel();
            tbpnLeftFolder = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.HeaderTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control21));
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control24));
            @__ctrl.ID = "tbpnLeftFolder";
            @__ctrl.Visible = true;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 2443;
            pageInspectorParameters[3] = 923;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace only, between tab-related markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control30() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n\r\n        ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3366;
            pageInspectorParameters[3] = 12;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace only, before the right tab's markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control31() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        ");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3397;
            pageInspectorParameters[3] = 10;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens the div around the right tab's header icon and caption, matching control22 for the
        /// left tab.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control33() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3503;
            pageInspectorParameters[3] = 45;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Right-folder icon; like Image1, it receives the raw HTML class attribute 'left'.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage2() {
            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image();
            Image2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image2";
            @__ctrl.ImageUrl = "~/images/galratro/folder_right.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3548;
            pageInspectorParameters[3] = 99;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the 'Right Folder' caption and closes the header div opened by control33.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control34() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    Right Folder\r\n                </div>\r\n            ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3647;
            pageInspectorParameters[3] = 72;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Header template for the right folder, laid out like control21 with Image2 and the 'Right
        /// Folder' caption; each instantiation reassigns Image2 to the newest icon.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control32(System.Web.UI.Control @__ctrl) {
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control33();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Image __ctrl2;
            __ctrl2 = this.__BuildControlImage2();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control34();
            __parser.AddParsedSubObject(__ctrl3);
        }
        
        /// <summary>
        /// Whitespace only, indentation in the right tab's markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control36() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3769;
            pageInspectorParameters[3] = 18;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders the right tab's inner header and opens the fileSystem div for
        /// folderbuilderRight; control39 closes that div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control38() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    <div class=\"tab_header\">\r\n                        Right Folder\r" +
                    "\n                    </div>\r\n                    <div class=\"fileSystem\">      " +
                    "                      \r\n                        ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 3916;
            pageInspectorParameters[3] = 212;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a second, separate folder-builder instance for the right side, set up the same
        /// way as folderbuilderLeft. User controls are naming containers, so the distinct ID keeps
        /// the child IDs of the two instances from colliding on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_folder_builder_ascx __BuildControlfolderbuilderRight() {
            usercontrols_folder_builder_ascx @__ctrl;
            @__ctrl = new usercontrols_folder_builder_ascx();
            folderbuilderRight = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "folderbuilderRight";
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 4128;
            pageInspectorParameters[3] = 60;
            pageInspectorParameters[4] = false;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the fileSystem div that wraps folderbuilderRight.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control39() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    ");
            @__ctrl.TemplateControl = this;
            object[] pageInspectorParameters = new object[5];
            pageInspectorParameters[0] = @__ctrl;
            pageInspectorParameters[2] = 4188;
            pageInspectorParameters[3] = 52;
            pageInspectorParameters[4] = true;
            this.__PageInspector_SetTraceData(pageInspectorParameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template method that adds the right tab's inner header with its opening div,
        /// folderbuilderRight and the closing div to the container it is given, in that order; each
        /// call builds a new folder builder and reassigns folderbuilderRight to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control37(System.Web.UI.Control @__ctrl) {
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control38();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            usercontrols_folder_builder_ascx __ctrl2;
            __ctrl2 = this.__BuildControlfolderbuilderRight();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control39();
            __parser.AddParsedSubObject(__ctrl3);
        }
    }
}
#pragma warning restore 1591
