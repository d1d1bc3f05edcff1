/*
 * Builds and renders the tix-parser user control: a Panel holding a hidden field, a file upload
 * box, an upload button, a job drop-down, a command text box and an errors text box. The panel's
 * render delegate writes literal HTML, chunks of a shared string resource and the inherited
 * check1, check2, check3 and errors values between those children, picking each child by its
 * index. The order in which the panel's children are added must therefore match those indices.
 * Tracing calls go through reflection and do nothing when the helper type cannot be loaded. The
 * constructor reads the string resource once per type, and FrameworkInitialize then points the
 * control at it and builds the tree.
 */
namespace ASP {
    using System;
    using System.Reflection;
    using System.Web;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    ///usercontrols_tix_parser_ascx 的类
    ///</summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class usercontrols_tix_parser_ascx : global::Web.galratro.tix_parser {
        
        /// <summary>
        ///Profile 属性。
        ///</summary>
        protected global::System.Web.Profile.DefaultProfile Profile {
            // The cast throws InvalidCastException if the context's profile is not a
            // DefaultProfile, so this property only works with the default profile provider setup.
            get {
                return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        protected global::System.Web.HttpApplication ApplicationInstance {
            get {
                return this.Context.ApplicationInstance;
            }
        }

        /// <summary>
        ///__BuildControlhidAccordionIndex 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlhidAccordionIndex() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            // Storing the instance in the inherited field is what lets the base class read this
            // control's value on postback.
            this.hidAccordionIndex = @__ctrl;
            @__ctrl.ID = "hidAccordionIndex";
            // This is only the initial markup value; on postback the HiddenField takes the value
            // the browser posted instead.
            @__ctrl.Value = "0";
            // Passes a null source file; like every trace call here, it has no effect when the
            // SetTraceData helper was not found.
            __PageInspector_SetTraceData(@__ctrl, null, 187, 67, false);
            return @__ctrl;
        }
        
        /// <summary>
        /// Type.GetType is called with throwOnError false, so a missing helper assembly yields null
        /// rather than an exception, and GetMethod returns null for an unknown name. Each of the
        /// three static MethodInfo fields can therefore be null, which is why every caller checks
        /// before invoking.
        /// </summary>
        private static MethodInfo __PageInspector_LoadHelper(string helperName) {
            Type helperType = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false);
            if ((helperType != null)) {
                return helperType.GetMethod(helperName);
            }
            return null;
        }
        
        private void __PageInspector_SetTraceData(object target, string sourceFile, int lineNumber, int hintPathOffset, bool designerRegion) {
            if ((__PageInspector_SetTraceDataMethod != null)) {
                // The target is null because the helper method is static; the array order must
                // match the helper's parameter order exactly, or Invoke throws.
                __PageInspector_SetTraceDataMethod.Invoke(null, new object[] {
                            target,
                            sourceFile,
                            lineNumber,
                            hintPathOffset,
                            designerRegion});
            }
        }
        
        private void __PageInspector_BeginRenderTracing(global::System.Web.UI.HtmlTextWriter writer, string sourceFile, int lineNumber, int hintPathOffset, bool designerRegion) {
            if ((__PageInspector_BeginRenderTracingMethod != null)) {
                // Same pattern as SetTraceData: the writer and position arguments are boxed into
                // an array in the helper's parameter order.
                __PageInspector_BeginRenderTracingMethod.Invoke(null, new object[] {
                            writer,
                            sourceFile,
                            lineNumber,
                            hintPathOffset,
                            designerRegion});
            }
        }
        
        private void __PageInspector_EndRenderTracing(global::System.Web.UI.HtmlTextWriter writer) {
            if ((__PageInspector_EndRenderTracingMethod != null)) {
                // Only the writer is passed, closing the span opened by the matching
                // BeginRenderTracing call.
                __PageInspector_EndRenderTracingMethod.Invoke(null, new object[] {
                            writer});
            }
        }

        /// <summary>
        ///__BuildControlUploader 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.FileUpload __BuildControlUploader() {
            global::System.Web.UI.WebControls.FileUpload @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.FileUpload();
            this.Uploader = @__ctrl;
            // The page's stylesheet theme is applied before the explicit ID and Width, so those
            // later assignments override anything the skin sets.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Uploader";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            __PageInspector_SetTraceData(@__ctrl, null, 1783, 59, false);
            return @__ctrl;
        }

        /// <summary>
        ///__BuildControlbtnUpload 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlbtnUpload() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Button();
            this.btnUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "btnUpload";
            @__ctrl.Text = "Upload";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("AutoPostBack", "True");
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // Clicks are routed to btnUpload_Click, which is not defined in this class and comes
            // from the base class.
            @__ctrl.Click += new System.EventHandler(this.btnUpload_Click);
            __PageInspector_SetTraceData(@__ctrl, null, 1872, 116, false);
            return @__ctrl;
        }
        
        /// <summary>
        ///__BuildControl__control4 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control4() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Select a job";
            @__ctrl.Value = "default";
            // Marked selected so that, with no other choice made, the list shows this entry and
            // its value "default".
            @__ctrl.Selected = true;
            return @__ctrl;
        }
        
        /// <summary>
        ///__BuildControl__control3 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control4();
            // The drop-down's Items collection starts out holding only this one entry.
            @__ctrl.Add(__ctrl1);
        }

        /// <summary>
        ///__BuildControlddlJob 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.DropDownList __BuildControlddlJob() {
            global::System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.DropDownList();
            this.ddlJob = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlJob";
            // With AutoPostBack on, changing the selection posts the form back, which raises the
            // SelectedIndexChanged handler wired below.
            @__ctrl.AutoPostBack = true;
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(25D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // Items are added before the handler is attached, so filling the list here cannot
            // raise SelectedIndexChanged.
            this.__BuildControl__control3(@__ctrl.Items);
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ddlJob_SelectedIndexChanged);
            __PageInspector_SetTraceData(@__ctrl, null, 2387, 294, false);
            return @__ctrl;
        }

        /// <summary>
        ///__BuildControltxtCommand 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtCommand() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.txtCommand = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtCommand";
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            // The width is relative, 99 percent of the containing element, while the errors box
            // further down uses a fixed 500 pixels.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(99D, System.Web.UI.WebControls.UnitType.Percentage);
            __PageInspector_SetTraceData(@__ctrl, null, 3561, 94, false);
            return @__ctrl;
        }

        /// <summary>
        ///__BuildControltxtErrors 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtErrors() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.txtErrors = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtErrors";
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(500D, System.Web.UI.WebControls.UnitType.Pixel);
            __PageInspector_SetTraceData(@__ctrl, null, 3753, 107, false);
            return @__ctrl;
        }

        /// <summary>
        ///__BuildControl__control2 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControl__control2() {
            // Children are added in this order: hidAccordionIndex, Uploader, btnUpload, ddlJob,
            // txtCommand, txtErrors. They become Controls[0] through Controls[5], which
            // __Render__control2 uses by position, so inserting or reordering a child here shifts
            // every later index there.
            global::System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Panel();
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            global::System.Web.UI.WebControls.HiddenField __ctrl1;
            __ctrl1 = this.__BuildControlhidAccordionIndex();
            // AddParsedSubObject is called through the interface because Control implements it
            // explicitly.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            global::System.Web.UI.WebControls.FileUpload __ctrl2;
            __ctrl2 = this.__BuildControlUploader();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.WebControls.Button __ctrl3;
            __ctrl3 = this.__BuildControlbtnUpload();
            __parser.AddParsedSubObject(__ctrl3);
            global::System.Web.UI.WebControls.DropDownList __ctrl4;
            __ctrl4 = this.__BuildControlddlJob();
            __parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.WebControls.TextBox __ctrl5;
            __ctrl5 = this.__BuildControltxtCommand();
            __parser.AddParsedSubObject(__ctrl5);
            global::System.Web.UI.WebControls.TextBox __ctrl6;
            __ctrl6 = this.__BuildControltxtErrors();
            __parser.AddParsedSubObject(__ctrl6);
            // The delegate replaces the panel's default child rendering, so a child shows up only
            // where __Render__control2 calls RenderControl on it.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
            __PageInspector_SetTraceData(@__ctrl, null, 153, 5553, false);
            return @__ctrl;
        }
        
        /// <summary>
        ///__Render__control2 方法。
        ///</summary>
        private void __Render__control2(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer) {
            // Every Begin/End tracing pair wraps one written fragment; they change no output when
            // the helpers are absent.
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 179, 8, true);
            __w.Write(@"

    ");
            this.__PageInspector_EndRenderTracing(__w);
            // Controls[0] is the hidden field, written before any visible markup of the wizard.
            parameterContainer.Controls[0].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 254, 861, true);
            // Writes bytes 0 to 860 of the string resource. The later chunks continue where the
            // previous one ended: 0+861=861, 861+294=1155, 1155+294=1449, 1449+774=2223. Each
            // offset must equal the previous offset plus the previous length.
            this.WriteUTF8ResourceString(__w, 0, 861, true);
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 1349, 122, true);
            __w.Write(@"

    <div id=""wizard"">
        <div id=""accordion"">
            <h3><i class=""fa fa-file fa-2x""> Step 1: Upload </i> ");
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 1471, 18, false);
            // check1 is written into the step-1 heading exactly as the inherited field holds it.
            __w.Write(check1);
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 1489, 294, true);
            this.WriteUTF8ResourceString(__w, 861, 294, true);
            this.__PageInspector_EndRenderTracing(__w);
            // Controls[1] is the Uploader and Controls[2] below is btnUpload, both inside the
            // step-1 section.
            parameterContainer.Controls[1].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 1842, 30, true);
            __w.Write("<br /><br />\r\n                ");
            this.__PageInspector_EndRenderTracing(__w);
            parameterContainer.Controls[2].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 1988, 87, true);
            __w.Write("\r\n            </div>\r\n            <h3><i class=\"fa fa-search fa-2x\"> Step 2: Select</i>");
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 2075, 18, false);
            // check2 goes into the step-2 heading, right before the job drop-down, which is
            // Controls[3].
            __w.Write(check2);
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 2093, 294, true);
            this.WriteUTF8ResourceString(__w, 1155, 294, true);
            this.__PageInspector_EndRenderTracing(__w);
            parameterContainer.Controls[3].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 2681, 88, true);
            __w.Write("\r\n            </div>\r\n            <h3><i class=\"fa fa-edit fa-2x\"> Step 3: Confirm</i>  ");
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 2769, 18, false);
            // check3 is written into the step-3 heading, which comes before the command box,
            // Controls[4].
            __w.Write(check3);
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 2787, 774, true);
            this.WriteUTF8ResourceString(__w, 1449, 774, true);
            this.__PageInspector_EndRenderTracing(__w);
            parameterContainer.Controls[4].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 3655, 38, true);
            __w.Write("\r\n            </div>\r\n            <h3>");
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 3693, 18, false);
            // The inherited errors value becomes the heading text of the last section, whose body
            // is txtErrors, Controls[5].
            __w.Write(errors);
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 3711, 42, true);
            __w.Write(@"</h3>
            <div>
                ");
            this.__PageInspector_EndRenderTracing(__w);
            parameterContainer.Controls[5].RenderControl(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 3860, 73, true);
            // Closes the wizard's div elements; the final write then closes the enclosing div.
            __w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <br/>\r\n\r\n\r\n\r\n\r\n    ");
            this.__PageInspector_EndRenderTracing(__w);
            this.__PageInspector_BeginRenderTracing(__w, "/JALVIRIOConsoleWeb/UserControls/tix-parser.ascx", 5679, 15, true);
            __w.Write("\r\n\r\n</div>   \r\n");
            this.__PageInspector_EndRenderTracing(__w);
        }
        
        /// <summary>
        ///__BuildControl__control5 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control5() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // A lone line break emitted after the panel as the user control's second child.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n");
            __PageInspector_SetTraceData(@__ctrl, null, 5706, 2, true);
            return @__ctrl;
        }
        
        /// <summary>
        ///__BuildControlTree 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(usercontrols_tix_parser_ascx @__ctrl) {
            // The user control ends up with two children: the panel at index 0 and the newline
            // literal at index 1.
            global::System.Web.UI.WebControls.Panel __ctrl1;
            __ctrl1 = this.__BuildControl__control2();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            global::System.Web.UI.LiteralControl __ctrl2;
            __ctrl2 = this.__BuildControl__control5();
            __parser.AddParsedSubObject(__ctrl2);
        }

        
        /// <summary>
        ///FrameworkInitialize 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base initialization runs first. The resource pointer must be set before
            // rendering because __Render__control2 reads the chunks through
            // WriteUTF8ResourceString. The tree is built last.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(usercontrols_tix_parser_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
        
        /// <summary>
        /// Shared by every instance and filled by the first constructor call; FrameworkInitialize
        /// hands it to each instance.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Stays false until the first instance has read the string resource; every later instance
        /// skips the read.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Static initializers run once for the type; each of the three fields holds null when the
        /// helper type or method could not be found.
        /// </summary>
        private static MethodInfo __PageInspector_SetTraceDataMethod = __PageInspector_LoadHelper("SetTraceData");
        
        private static MethodInfo __PageInspector_BeginRenderTracingMethod = __PageInspector_LoadHelper("BeginRenderTracing");
        
        private static MethodInfo __PageInspector_EndRenderTracingMethod = __PageInspector_LoadHelper("EndRenderTracing");
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_tix_parser_ascx() {
            // Sets the control's app-relative path before anything else uses it.
            this.AppRelativeVirtualPath = "~/UserControls/tix-parser.ascx";
            if ((global::ASP.usercontrols_tix_parser_ascx.__initialized == false)) {
                // The resource is read from the first instance and stored statically, so every
                // later instance reuses the same object.
                global::ASP.usercontrols_tix_parser_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_tix_parser_ascx.__initialized = true;
            }
        }
    }
}
