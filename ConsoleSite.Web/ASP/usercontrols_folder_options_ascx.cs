/*
 * Builds the folder-options user control as a tree of child controls. The result is a two-column
 * HTML table holding checkboxes for safe copy, the _gsdata_ folder, folder listing, and body and
 * name encryption, plus a password label and a masked text box. FrameworkInitialize calls
 * __BuildControlTree, which calls each builder in markup order and appends its result, so literal
 * HTML fragments and server controls alternate to form the table. Each server-control builder also
 * stores its control in a member of the base class folder_options, where the user's choices can be
 * read. Every builder passes its control to an optional Page Inspector tracing hook, which is
 * looked up once by reflection and skipped when that assembly cannot be loaded.
 */
namespace ASP {
    using System;
    using System.IO;
    using System.Web;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Security.Principal;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Reflection;
    using System.Diagnostics;
    using Web.galratro;
    
    /// <summary>
    /// Concrete user control for the markup at ~/UserControls/folder-options.ascx; all behavior
    /// beyond building the control tree comes from the base class folder_options.
    /// </summary>
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class usercontrols_folder_options_ascx : Web.galratro.folder_options {
        
        /// <summary>
        /// Static flag set to true on the first construction of this type; nothing else in this
        /// class reads it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Static initializer runs once per type, so the reflection lookup is paid only once per
        /// application domain; it stays null when the Page Inspector runtime is not available,
        /// which turns every trace call into a no-op.
        /// </summary>
        private static System.Reflection.MethodInfo __PageInspector_SetTraceDataMethod = __PageInspector_LoadHelper("SetTraceData"); // Try to load Page Inspector
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_folder_options_ascx() {
            // Records the control's app-relative markup path, which ASP.NET uses when resolving
            // relative URLs inside the control; it is set on every construction because it is
            // instance state.
            this.AppRelativeVirtualPath = "~/UserControls/folder-options.ascx";
            if ((usercontrols_folder_options_ascx.@__initialized == false)) {
                usercontrols_folder_options_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Casts the request's profile to DefaultProfile; if the application is configured with a
        /// profile type not derived from DefaultProfile, reading this property throws
        /// InvalidCastException.
        /// </summary>
        protected global::System.Web.Profile.DefaultProfile Profile {
            get {
                return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        /// <summary>
        /// Shortcut to the HttpApplication instance serving the current request, reached through
        /// Context, so it is only usable while a request is in progress.
        /// </summary>
        protected global::System.Web.HttpApplication ApplicationInstance {
            get {
                return this.Context.ApplicationInstance;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control2() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n<table class =\"tableGeneral\">\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        // Passes the control, a null, two numbers and a flag to the tracing hook; in this file the
        // flag is true for literal fragments and false for server controls.
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    126, 
                    90, 
                    true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Type.GetType is called with throwOnError false, so an absent or unloadable assembly
        /// yields null rather than an exception; the second false keeps the type-name match
        /// case-sensitive.
        /// </summary>
        private static System.Reflection.MethodInfo __PageInspector_LoadHelper(string helperName) {
            Type pageInspectorType = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, " +
                    "Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false);
            if ((pageInspectorType != null)) {
                // GetMethod returns null when no public method has this name, so either failure
                // leaves the static field null.
                return pageInspectorType.GetMethod(helperName);
            }
            return null;
        }
        
        /// <summary>
        /// Invokes the helper as a static method (null target), with the array elements as its
        /// arguments; any exception the helper throws surfaces wrapped in a
        /// TargetInvocationException.
        /// </summary>
        private void __PageInspector_SetTraceData(object[] parameters) {
            if ((__PageInspector_SetTraceDataMethod != null)) {
                __PageInspector_SetTraceDataMethod.Invoke(null, parameters);
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlchkSafeCopy() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            // The new checkbox is assigned to the base-class member before anything else, so code
            // in folder_options can read its Checked state after the tree is built.
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkSafeCopy = @__ctrl;
            // Applies the page's style-sheet theme skin before ID and Text are set, so the
            // explicit values below override anything the skin provides.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkSafeCopy";
            @__ctrl.Text = "Safe Copy using temporary files";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    216, 
                    87, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control3() {
            System.Web.UI.LiteralControl @__ctrl;
            // Closes the cell and row holding the previous checkbox, then opens a new row and cell
            // for the next control; the same fragment is reused later between the two encryption
            // checkboxes.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    303, 
                    85, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlchkNoGSData() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            // Same pattern as the safe-copy checkbox: the field is set first, then the skin, then
            // ID and caption.
            this.chkNoGSData = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkNoGSData";
            @__ctrl.Text = "No _gsdata_ folder here";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    388, 
                    79, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control4() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    467, 
                    85, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlchkNoListFolder() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkNoListFolder = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkNoListFolder";
            // The caption itself warns that skipping folder listing during analysis is dangerous;
            // the checkbox only records the choice, and the base class acts on it.
            @__ctrl.Text = "Do not List Folders during analyze (dangerous)";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    552, 
                    106, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control5() {
            System.Web.UI.LiteralControl @__ctrl;
            // Besides closing the previous row, this fragment adds a full-width row (colspan 2)
            // with a thin horizontal rule, which visually separates the copy options from the
            // encryption options.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td colspan=\"2\">\r\n            <hr class=\"tiny_hr\"/>\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    658, 
                    182, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlchkEncryptBodies() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            // First of the two encryption options; together with chkEncryptName and
            // txtEncryptPassword below it forms the encryption group.
            this.chkEncryptBodies = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkEncryptBodies";
            @__ctrl.Text = "Encrypt File Bodies";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    840, 
                    80, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control6() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    920, 
                    85, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlchkEncryptName() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkEncryptName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkEncryptName";
            @__ctrl.Text = "Encrypt File Names";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1005, 
                    77, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control7() {
            System.Web.UI.LiteralControl @__ctrl;
            // Same rule-row fragment as before, this time separating the encryption checkboxes
            // from the password row.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td colspan=\"2\">\r\n            <hr class=\"tiny_hr\"/>\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td class =\"text_inline\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1082, 
                    182, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControllblEncryptPassword() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            // The label is kept in a base-class member as well, so the base class can change its
            // text or visibility at run time.
            this.lblEncryptPassword = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblEncryptPassword";
            @__ctrl.Text = "Encryption Password: ";
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1264, 
                    81, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control8() {
            System.Web.UI.LiteralControl @__ctrl;
            // Ends the label's cell and opens a second cell styled text_inline_right, so the
            // password box sits to the right of its label on the same row.
            @__ctrl = new System.Web.UI.LiteralControl("<br \r\n        </td>\r\n        <td class =\"text_inline_right\">\r\n            ");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1345, 
                    74, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControltxtEncryptPassword() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The password box is also exposed through a base-class member, from which the entered
            // password can be read.
            this.txtEncryptPassword = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtEncryptPassword";
            // Fixes the box at 250 pixels wide, independent of the cell's width.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel) ;
            // Password mode renders a masked input, and ASP.NET does not write the Text value back
            // into the page, so the box appears empty again after every postback.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password;
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1419, 
                    88, 
                    false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control9() {
            System.Web.UI.LiteralControl @__ctrl;
            // Final fragment: closes the last cell, the last row and the table opened by the first
            // fragment.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n</table>\r\n");
            
        __PageInspector_SetTraceData(new object[] { 
                    @__ctrl, 
                    null, 
                    1507, 
                    38, 
                    true});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(usercontrols_folder_options_ascx @__ctrl) {
            // AddParsedSubObject appends each child to the control's Controls collection in call
            // order, and that order is the render order; reordering these calls would break the
            // nesting of the table markup.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            // Sixteen builders follow in pairs of literal fragment and server control, ending with
            // the table-closing fragment.
            System.Web.UI.LiteralControl @__ctrl1 = this.@__BuildControl__control2();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            System.Web.UI.WebControls.CheckBox @__ctrl2 = this.@__BuildControlchkSafeCopy();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            System.Web.UI.LiteralControl @__ctrl3 = this.@__BuildControl__control3();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            System.Web.UI.WebControls.CheckBox @__ctrl4 = this.@__BuildControlchkNoGSData();
            
            @__parser.AddParsedSubObject(@__ctrl4);
            
            System.Web.UI.LiteralControl @__ctrl5 = this.@__BuildControl__control4();
            
            @__parser.AddParsedSubObject(@__ctrl5);
            
            System.Web.UI.WebControls.CheckBox @__ctrl6 = this.@__BuildControlchkNoListFolder();
            
            @__parser.AddParsedSubObject(@__ctrl6);
            
            System.Web.UI.LiteralControl @__ctrl7 = this.@__BuildControl__control5();
            
            @__parser.AddParsedSubObject(@__ctrl7);
            
            System.Web.UI.WebControls.CheckBox @__ctrl8 = this.@__BuildControlchkEncryptBodies();
            
            @__parser.AddParsedSubObject(@__ctrl8);
            
            System.Web.UI.LiteralControl @__ctrl9 = this.@__BuildControl__control6();
            
            @__parser.AddParsedSubObject(@__ctrl9);
            
            System.Web.UI.WebControls.CheckBox @__ctrl10 = this.@__BuildControlchkEncryptName();
            
            @__parser.AddParsedSubObject(@__ctrl10);
            
            System.Web.UI.LiteralControl @__ctrl11 = this.@__BuildControl__control7();
            
            @__parser.AddParsedSubObject(@__ctrl11);
            
            System.Web.UI.WebControls.Label @__ctrl12 = this.@__BuildControllblEncryptPassword();
            
            @__parser.AddParsedSubObject(@__ctrl12);
            
            System.Web.UI.LiteralControl @__ctrl13 = this.@__BuildControl__control8();
            
            @__parser.AddParsedSubObject(@__ctrl13);
            
            System.Web.UI.WebControls.TextBox @__ctrl14 = this.@__BuildControltxtEncryptPassword();
            
            @__parser.AddParsedSubObject(@__ctrl14);
            
            System.Web.UI.LiteralControl @__ctrl15 = this.@__BuildControl__control9();
            
            @__parser.AddParsedSubObject(@__ctrl15);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base implementation runs first, and the tree is built afterwards, so the
            // children are added to an already initialized control.
            base.FrameworkInitialize();
            // Passes this control as the parent, so all children land directly in this control's
            // own Controls collection.
            this.@__BuildControlTree(this);
        }
    }
}
