/*
 * Builds the server-control tree for one part of a user control that gathers options for a command
 * line: the speed-limit row closing the general settings panel, that panel's update triggers, the
 * general tab, the filters tab header, and the opening of the filters tab with its filter box and
 * exclude and include sections. Each builder creates one control or markup literal, sets its
 * properties, stores server controls in their fields and returns the instance. Container methods
 * call those builders in a fixed sequence and hand each result to
 * IParserAccessor.AddParsedSubObject, so the call order is the order of the rendered output.
 * Panels and tabs do not build their children directly: they hold CompiledTemplateBuilder
 * delegates, and the children and their fields come into being only when the template is
 * instantiated. Both Add buttons share btnFilterAdd_Click, and a Remove click in grdExclude
 * reaches RemoveFilter through the grid's SelectedIndexChanged event.
 */
namespace ASP {
    
    
    public partial class usercontrols_command_line_builder_ascx : global::Web.command_line_builder {
        
        /// <summary>
        /// Returns a new literal that closes the speed-limit caption cell and opens the cell for
        /// the download limit. It holds only a fragment of a table, so it produces valid markup
        /// only alongside its neighbours: the caption before it and the Down label and textbox
        /// after it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control73() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n\r\n                            <td>\r\n                                ");
            // Setting TemplateControl to this user control makes the literal resolve against this
            // control, not against whatever container it is later added to.
            @__ctrl.TemplateControl = this;
            // The literal and server-control builders all report their new control to
            // __PageInspector_SetTraceData in the same shape: the control, null, two integers and
            // a flag. In this file the flag is true for literals and false for server controls.
            // The trigger and column builders further down make no such call.
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            10608,
            105,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Down" caption and assigns it to lblSpeedLimitD. The field receives this
        /// instance only when this builder runs, and that happens when pnlGeneral instantiates its
        /// content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblSpeedLimitD() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // The chained assignment stores the new label in the field before any property is set,
            // so code that reads lblSpeedLimitD gets the same object that is added to the panel.
            this.lblSpeedLimitD = @__ctrl = new global::System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            // The page's style-sheet skin is applied before ID and Text are set, so these explicit
            // values override anything the skin supplies. If this call came after them, the skin
            // could overwrite them.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblSpeedLimitD";
            @__ctrl.Text = "Down";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            10713,
            61,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace-only literal that puts a line break and indentation between the Down caption
        /// and its textbox. Inside a table cell a browser renders it as at most one space.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control74() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            10774,
            34,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 50-pixel download-limit input and stores it in txtSpeedLimitD. After a
        /// postback the user's value is read back through that field's Text property.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtSpeedLimitD() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            this.txtSpeedLimitD = @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtSpeedLimitD";
            // Parsing with InvariantCulture makes "50px" always read as 50 pixels, whatever
            // culture the server thread uses.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px", global::System.Globalization.CultureInfo.InvariantCulture);
            // The empty Text only governs the first render. On a postback the value posted for
            // this box replaces it when the control loads its post data.
            @__ctrl.Text = "";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            10808,
            70,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the download cell and opens a right-aligned cell, so the Down and Up inputs sit
        /// side by side in one row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control75() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            10878,
            129,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Up " caption for the upload limit and stores it in lblSpeedLimitU. The
        /// trailing space renders inside the span and merges with the whitespace literal that
        /// follows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblSpeedLimitU() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            this.lblSpeedLimitU = @__ctrl = new global::System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblSpeedLimitU";
            @__ctrl.Text = "Up ";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11007,
            60,
            false});
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control76() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11067,
            34,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the upload-limit input and stores it in txtSpeedLimitU. It has the same 50-pixel
        /// width and empty initial text as txtSpeedLimitD, so the two boxes in the row line up.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtSpeedLimitU() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            this.txtSpeedLimitU = @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtSpeedLimitU";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px", global::System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Text = "";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11101,
            70,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the upload cell, the row and the settings table. This is the last child added to
        /// pnlGeneral's content, so a control appended after it would render outside the table.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control77() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11171,
            118,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of pnlGeneral. The CompiledTemplateBuilder calls it with the container
        /// to fill. It adds 41 children that alternate between literal and server control, starting
        /// and ending with a literal, for 21 literals and 20 controls. Every call creates fresh
        /// instances and reassigns the control fields. Because the literals carry halves of table
        /// tags, skipping or reordering a pair of calls leaves a row with unbalanced markup.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control48(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = this.__BuildControl__control49();
            // The container is cast to IParserAccessor once and reused. AddParsedSubObject is the
            // parser hook through which a control accepts children; the base Control
            // implementation appends each one to Controls, which fixes the render order.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControllblSyncDir();
            @__parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.LiteralControl @__ctrl3;
            @__ctrl3 = this.__BuildControl__control50();
            @__parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.WebControls.DropDownList @__ctrl4;
            @__ctrl4 = this.__BuildControlddlDirection();
            @__parser.AddParsedSubObject(@__ctrl4);
            global::System.Web.UI.LiteralControl @__ctrl5;
            @__ctrl5 = this.__BuildControl__control55();
            @__parser.AddParsedSubObject(@__ctrl5);
            global::System.Web.UI.WebControls.CheckBox @__ctrl6;
            @__ctrl6 = this.__BuildControlchkPropagate();
            @__parser.AddParsedSubObject(@__ctrl6);
            global::System.Web.UI.LiteralControl @__ctrl7;
            @__ctrl7 = this.__BuildControl__control56();
            @__parser.AddParsedSubObject(@__ctrl7);
            global::System.Web.UI.WebControls.Label @__ctrl8;
            @__ctrl8 = this.__BuildControllblBalloon();
            @__parser.AddParsedSubObject(@__ctrl8);
            global::System.Web.UI.LiteralControl @__ctrl9;
            @__ctrl9 = this.__BuildControl__control57();
            @__parser.AddParsedSubObject(@__ctrl9);
            global::System.Web.UI.WebControls.DropDownList @__ctrl10;
            @__ctrl10 = this.__BuildControlddlBalloon();
            @__parser.AddParsedSubObject(@__ctrl10);
            global::System.Web.UI.LiteralControl @__ctrl11;
            @__ctrl11 = this.__BuildControl__control62();
            @__parser.AddParsedSubObject(@__ctrl11);
            global::System.Web.UI.WebControls.CheckBox @__ctrl12;
            @__ctrl12 = this.__BuildControlchkSaved();
            @__parser.AddParsedSubObject(@__ctrl12);
            global::System.Web.UI.LiteralControl @__ctrl13;
            @__ctrl13 = this.__BuildControl__control63();
            @__parser.AddParsedSubObject(@__ctrl13);
            global::System.Web.UI.WebControls.CheckBox @__ctrl14;
            @__ctrl14 = this.__BuildControlchkSavedClean();
            @__parser.AddParsedSubObject(@__ctrl14);
            global::System.Web.UI.LiteralControl @__ctrl15;
            @__ctrl15 = this.__BuildControl__control64();
            @__parser.AddParsedSubObject(@__ctrl15);
            global::System.Web.UI.WebControls.TextBox @__ctrl16;
            @__ctrl16 = this.__BuildControltxtSavedClean();
            @__parser.AddParsedSubObject(@__ctrl16);
            global::System.Web.UI.LiteralControl @__ctrl17;
            @__ctrl17 = this.__BuildControl__control65();
            @__parser.AddParsedSubObject(@__ctrl17);
            global::System.Web.UI.WebControls.CheckBox @__ctrl18;
            @__ctrl18 = this.__BuildControlchkHistory();
            @__parser.AddParsedSubObject(@__ctrl18);
            global::System.Web.UI.LiteralControl @__ctrl19;
            @__ctrl19 = this.__BuildControl__control66();
            @__parser.AddParsedSubObject(@__ctrl19);
            global::System.Web.UI.WebControls.CheckBox @__ctrl20;
            @__ctrl20 = this.__BuildControlchkHistoryClean();
            @__parser.AddParsedSubObject(@__ctrl20);
            global::System.Web.UI.LiteralControl @__ctrl21;
            @__ctrl21 = this.__BuildControl__control67();
            @__parser.AddParsedSubObject(@__ctrl21);
            global::System.Web.UI.WebControls.TextBox @__ctrl22;
            @__ctrl22 = this.__BuildControltxtHistoryClean();
            @__parser.AddParsedSubObject(@__ctrl22);
            global::System.Web.UI.LiteralControl @__ctrl23;
            @__ctrl23 = this.__BuildControl__control68();
            @__parser.AddParsedSubObject(@__ctrl23);
            global::System.Web.UI.WebControls.CheckBox @__ctrl24;
            @__ctrl24 = this.__BuildControlchkReconnect();
            @__parser.AddParsedSubObject(@__ctrl24);
            global::System.Web.UI.LiteralControl @__ctrl25;
            @__ctrl25 = this.__BuildControl__control69();
            @__parser.AddParsedSubObject(@__ctrl25);
            global::System.Web.UI.WebControls.TextBox @__ctrl26;
            @__ctrl26 = this.__BuildControltxtReconnect();
            @__parser.AddParsedSubObject(@__ctrl26);
            global::System.Web.UI.LiteralControl @__ctrl27;
            @__ctrl27 = this.__BuildControl__control70();
            @__parser.AddParsedSubObject(@__ctrl27);
            global::System.Web.UI.WebControls.CheckBox @__ctrl28;
            @__ctrl28 = this.__BuildControlchkThreads();
            @__parser.AddParsedSubObject(@__ctrl28);
            global::System.Web.UI.LiteralControl @__ctrl29;
            @__ctrl29 = this.__BuildControl__control71();
            @__parser.AddParsedSubObject(@__ctrl29);
            global::System.Web.UI.WebControls.TextBox @__ctrl30;
            @__ctrl30 = this.__BuildControltxtThreads();
            @__parser.AddParsedSubObject(@__ctrl30);
            global::System.Web.UI.LiteralControl @__ctrl31;
            @__ctrl31 = this.__BuildControl__control72();
            @__parser.AddParsedSubObject(@__ctrl31);
            // The speed-limit section starts here: a caption, then the Down label and textbox,
            // then the Up label and textbox. These are children 32 to 40, and they are followed by
            // the closing literal.
            global::System.Web.UI.WebControls.Label @__ctrl32;
            @__ctrl32 = this.__BuildControllblSpeedLimit();
            @__parser.AddParsedSubObject(@__ctrl32);
            global::System.Web.UI.LiteralControl @__ctrl33;
            @__ctrl33 = this.__BuildControl__control73();
            @__parser.AddParsedSubObject(@__ctrl33);
            global::System.Web.UI.WebControls.Label @__ctrl34;
            @__ctrl34 = this.__BuildControllblSpeedLimitD();
            @__parser.AddParsedSubObject(@__ctrl34);
            global::System.Web.UI.LiteralControl @__ctrl35;
            @__ctrl35 = this.__BuildControl__control74();
            @__parser.AddParsedSubObject(@__ctrl35);
            global::System.Web.UI.WebControls.TextBox @__ctrl36;
            @__ctrl36 = this.__BuildControltxtSpeedLimitD();
            @__parser.AddParsedSubObject(@__ctrl36);
            global::System.Web.UI.LiteralControl @__ctrl37;
            @__ctrl37 = this.__BuildControl__control75();
            @__parser.AddParsedSubObject(@__ctrl37);
            global::System.Web.UI.WebControls.Label @__ctrl38;
            @__ctrl38 = this.__BuildControllblSpeedLimitU();
            @__parser.AddParsedSubObject(@__ctrl38);
            global::System.Web.UI.LiteralControl @__ctrl39;
            @__ctrl39 = this.__BuildControl__control76();
            @__parser.AddParsedSubObject(@__ctrl39);
            global::System.Web.UI.WebControls.TextBox @__ctrl40;
            @__ctrl40 = this.__BuildControltxtSpeedLimitU();
            @__parser.AddParsedSubObject(@__ctrl40);
            global::System.Web.UI.LiteralControl @__ctrl41;
            @__ctrl41 = this.__BuildControl__control77();
            @__parser.AddParsedSubObject(@__ctrl41);
        }
        
        /// <summary>
        /// Trigger that refreshes pnlGeneral when chkHistoryClean raises CheckedChanged during an
        /// asynchronous postback. ControlID is a plain string looked up at run time, so if the
        /// checkbox's ID changes without a matching change here, ASP.NET AJAX throws because it
        /// cannot find the control for the trigger.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.AsyncPostBackTrigger __BuildControl__control79() {
            global::System.Web.UI.AsyncPostBackTrigger @__ctrl;
            @__ctrl = new global::System.Web.UI.AsyncPostBackTrigger();
            @__ctrl.ControlID = "chkHistoryClean";
            @__ctrl.EventName = "CheckedChanged";
            return @__ctrl;
        }
        
        /// <summary>
        /// Second trigger, fired by ddlBalloon's SelectedIndexChanged event. Like the first, it
        /// depends on the string ID matching a control that can be found from the panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.AsyncPostBackTrigger __BuildControl__control80() {
            global::System.Web.UI.AsyncPostBackTrigger @__ctrl;
            @__ctrl = new global::System.Web.UI.AsyncPostBackTrigger();
            @__ctrl.ControlID = "ddlBalloon";
            @__ctrl.EventName = "SelectedIndexChanged";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds both triggers to the collection it is given. With the panel in Conditional mode,
        /// these triggers are among the few things that make it re-render during a partial update.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control78(global::System.Web.UI.UpdatePanelTriggerCollection @__ctrl) {
            global::System.Web.UI.AsyncPostBackTrigger @__ctrl1;
            @__ctrl1 = this.__BuildControl__control79();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.AsyncPostBackTrigger @__ctrl2;
            @__ctrl2 = this.__BuildControl__control80();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Builds pnlGeneral, the update panel that wraps the general settings. Its content comes
        /// from __BuildControl__control48 and its triggers from __BuildControl__control78.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlpnlGeneral() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            this.pnlGeneral = @__ctrl = new global::System.Web.UI.UpdatePanel();
            @__ctrl.TemplateControl = this;
            // ContentTemplate holds a delegate, not controls. The 41 children, and fields such as
            // txtSpeedLimitD, are created only when the panel instantiates the template.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control48);
            @__ctrl.ID = "pnlGeneral";
            @__ctrl.Visible = true;
            // In Conditional mode, an asynchronous postback re-renders this panel only when one of
            // its triggers fires, a control inside it posts back, or its Update method is called.
            // For example, a change in ddlBalloon re-renders it, while a postback from an
            // unrelated control outside leaves its client-side content as it was.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            // The panel's own Triggers collection is passed in, so the two triggers belong to this
            // panel and are declared before the panel is returned.
            this.__BuildControl__control78(@__ctrl.Triggers);
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            4878,
            6749,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace literal placed after pnlGeneral inside the general tab's content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control81() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n            ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11627,
            14,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the general tab: a literal, pnlGeneral, then another literal.
        /// Because pnlGeneral is built inside this template, the update panel and everything in it
        /// exist only after the tab panel instantiates its content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control46(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = this.__BuildControl__control47();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.UpdatePanel @__ctrl2;
            @__ctrl2 = this.__BuildControlpnlGeneral();
            @__parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.LiteralControl @__ctrl3;
            @__ctrl3 = this.__BuildControl__control81();
            @__parser.AddParsedSubObject(@__ctrl3);
        }
        
        /// <summary>
        /// Builds tbpnGeneral, the AjaxControlToolkit tab. Its header comes from
        /// __BuildControl__control43 and its body from __BuildControl__control46, and the tab is
        /// stored in the tbpnGeneral field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::AjaxControlToolkit.TabPanel __BuildControltbpnGeneral() {
            global::AjaxControlToolkit.TabPanel @__ctrl;
            this.tbpnGeneral = @__ctrl = new global::AjaxControlToolkit.TabPanel();
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The header and content templates are instantiated into separate containers, so the
            // header's controls and the body's controls do not share a parent.
            @__ctrl.HeaderTemplate = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control43);
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control46);
            @__ctrl.ID = "tbpnGeneral";
            @__ctrl.Visible = true;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            4512,
            7173,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Line break and indentation emitted between tab panels. Unlike the literals inside the
        /// templates, it gets no TemplateControl assignment.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control82() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n        ");
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11685,
            10,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// A second identical whitespace literal. It is a separate instance because a control can
        /// have only one parent.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control83() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n        ");
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11712,
            10,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens the div of the filters tab header, which wraps the icon and the caption that
        /// follow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control85() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                <div>\r\n                    ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11815,
            45,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds Image4, the filters icon, and stores it in its field. The "~" in ImageUrl is
        /// resolved against the application root when the image renders.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Image __BuildControlImage4() {
            global::System.Web.UI.WebControls.Image @__ctrl;
            this.Image4 = @__ctrl = new global::System.Web.UI.WebControls.Image();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image4";
            @__ctrl.ImageUrl = "~/images/galratro/filters.png";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "left");
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11860,
            93,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the "Filters" caption text and closes the header div, so the header reads as the
        /// icon followed by the word.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control86() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                    Filters\r\n                </div>\r\n            ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            11953,
            67,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Header template for the filters tab. It adds three children in order: the opening div,
        /// Image4, and the caption with the closing div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control84(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = this.__BuildControl__control85();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.WebControls.Image @__ctrl2;
            @__ctrl2 = this.__BuildControlImage4();
            @__parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.LiteralControl @__ctrl3;
            @__ctrl3 = this.__BuildControl__control86();
            @__parser.AddParsedSubObject(@__ctrl3);
        }
        
        /// <summary>
        /// First literal of the filters tab content: a tab_header div that repeats the caption
        /// above the tab body.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control88() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                <div class=\"tab_header\">\r\n                    Filters\r\n                </div>\r\n                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            12072,
            113,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the help text with three filter examples, a rule, and the opening of the filter
        /// table. The literal stops inside an open cell, where lblEnterFilter goes next. Each
        /// doubled backslash in the C# string renders as a single backslash.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control90() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                    <h5 class=\"scripts_desc\">Choose files which will be included or excluded from this job:</h5>\r\n                    <table>\r\n                        <tr>\r\n                            <td class=\"text_inline_padding\">\r\n                                <h5 class=\"scripts_title\">Examples:</h5>\r\n                                <dl class=\"table-display\">\r\n                                    <dt>'name *.ext'</dt>\r\n                                    <dd>all ext files</dd>\r\n                                    <dt>'name Folder'</dt>\r\n                                    <dd>all folders named Folder</dd>\r\n                                    <dt>'/User/folder'</dt>\r\n                                    <dd>the folder located at c:\\users\\folder</dd>\r\n                                </dl>\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    <hr class=\"tiny_hr_bold\" />\r\n                    \r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            12297,
            1138,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption for the filter input and stores it in lblEnterFilter.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblEnterFilter() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            this.lblEnterFilter = @__ctrl = new global::System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblEnterFilter";
            @__ctrl.Text = "Enter your filter here: ";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            13435,
            80,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the caption cell and opens the cell that holds the filter textbox.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control91() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n\r\n                            </td>\r\n                            <td>\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            13515,
            105,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds txtEnterFilter. Unlike the speed-limit boxes, its Text is never assigned, so it
        /// starts with the TextBox default of an empty string.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControltxtEnterFilter() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            this.txtEnterFilter = @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtEnterFilter";
            // The double gray 2-pixel border and the 300-pixel width are set after the skin is
            // applied, so they override any skin values for the same properties.
            @__ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Double;
            @__ctrl.BorderWidth = System.Web.UI.WebControls.Unit.Parse("2px", global::System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.BorderColor = System.Drawing.Color.Gray;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("300px", global::System.Globalization.CultureInfo.InvariantCulture);
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            13620,
            120,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the input row, adds a full-width separator row, and opens the cell for the
        /// Exclude caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control92() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td colspan=\"2\">\r\n                                <hr class=\"small_hr\" />\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            13740,
            383,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Exclude" caption and stores it in lblExclude.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblExclude() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            this.lblExclude = @__ctrl = new global::System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblExclude";
            @__ctrl.Text = "Exclude";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            14123,
            58,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens the right-aligned cell that holds the exclude Add button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control93() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            14181,
            129,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds btnExcludeAdd, a 100-pixel Add button stored in its field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlbtnExcludeAdd() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            this.btnExcludeAdd = @__ctrl = new global::System.Web.UI.WebControls.Button();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "btnExcludeAdd";
            @__ctrl.Text = "Add";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100px", global::System.Globalization.CultureInfo.InvariantCulture);
            // The button is brand new, so this removal finds nothing to remove. Together with the
            // next line it leaves btnFilterAdd_Click subscribed exactly once.
            @__ctrl.Click -= new System.EventHandler(this.btnFilterAdd_Click);
            // btnIncludeAdd subscribes the same handler. Whatever separates an exclude from an
            // include must therefore come from the sender argument or from other state.
            @__ctrl.Click += new System.EventHandler(this.btnFilterAdd_Click);
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            14310,
            102,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens a cell spanning both columns, which holds the exclude grid.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control94() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"grid\" colspan=\"2\">\r\n                                   ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            14412,
            192,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Filter text column. Every bound item must expose a property or column named Filter, or
        /// data binding throws. When sorting is enabled, a click on its header raises Sorting with
        /// "Filter" as the sort expression.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.BoundField __BuildControl__control96() {
            global::System.Web.UI.WebControls.BoundField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.BoundField();
            @__ctrl.DataField = "Filter";
            @__ctrl.SortExpression = "Filter";
            @__ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left;
            return @__ctrl;
        }
        
        /// <summary>
        /// Remove column of push buttons, right-aligned and 150 pixels wide. The "Select" command
        /// name makes a click select that row, which raises SelectedIndexChanging and then
        /// SelectedIndexChanged.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ButtonField __BuildControl__control97() {
            global::System.Web.UI.WebControls.ButtonField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ButtonField();
            @__ctrl.ButtonType = System.Web.UI.WebControls.ButtonType.Button;
            @__ctrl.CommandName = "Select";
            @__ctrl.Text = "Remove";
            @__ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right;
            @__ctrl.ItemStyle.Width = System.Web.UI.WebControls.Unit.Parse("150px", global::System.Globalization.CultureInfo.InvariantCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the columns in display order: the Filter text on the left, then the Remove button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control95(global::System.Web.UI.WebControls.DataControlFieldCollection @__ctrl) {
            global::System.Web.UI.WebControls.BoundField @__ctrl1;
            @__ctrl1 = this.__BuildControl__control96();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ButtonField @__ctrl2;
            @__ctrl2 = this.__BuildControl__control97();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Builds grdExclude, the grid that lists exclude filters, and stores it in its field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.GridView __BuildControlgrdExclude() {
            global::System.Web.UI.WebControls.GridView @__ctrl;
            this.grdExclude = @__ctrl = new global::System.Web.UI.WebControls.GridView();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "grdExclude";
            @__ctrl.RowStyle.BorderStyle = System.Web.UI.WebControls.BorderStyle.Dotted;
            @__ctrl.RowStyle.BorderWidth = System.Web.UI.WebControls.Unit.Parse("2px", global::System.Globalization.CultureInfo.InvariantCulture);
            // The three-argument FromArgb gives an opaque color, with alpha 255, for the dotted
            // row borders.
            @__ctrl.RowStyle.BorderColor = System.Drawing.Color.FromArgb(((int)(132)), ((int)(192)), ((int)(252)));
            // Paging with a PageSize of 1000 shows a pager only past 1000 rows: 1000 filters fit
            // on one page, 1001 need two. When bound directly rather than through a data source
            // control, a sort-header or pager click raises Sorting or PageIndexChanging, and the
            // page must handle that event or the grid throws.
            @__ctrl.AllowPaging = true;
            @__ctrl.AllowSorting = true;
            // With auto-generation off, the grid shows only the two declared columns, whatever
            // other properties the bound items have.
            @__ctrl.AutoGenerateColumns = false;
            @__ctrl.CssClass = "grid";
            @__ctrl.PageSize = 1000;
            // The columns are filled before the event wiring, so the grid has its Filter and
            // Remove columns by the time it is data-bound.
            this.__BuildControl__control95(@__ctrl.Columns);
            // RemoveFilter receives SelectedIndexChanged. At that point SelectedIndex is the row's
            // position within the current page. For example, the fourth row on page 2 has index 3
            // and corresponds to item 1003 of the full list.
            @__ctrl.SelectedIndexChanged -= new System.EventHandler(this.RemoveFilter);
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.RemoveFilter);
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            14604,
            743,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the exclude grid cell, adds a separator row, and opens the cell for the Include
        /// caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control98() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td colspan =\"2\">\r\n                                <hr class=\"small_hr\" />\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            15347,
            384,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Include" caption and stores it in lblInclude. The trailing spaces collapse
        /// when rendered as HTML.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControllblInclude() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            this.lblInclude = @__ctrl = new global::System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblInclude";
            @__ctrl.Text = "Include   ";
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            15731,
            62,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Starts with a space, closes the caption cell, and opens the right-aligned cell for the
        /// include Add button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control99() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl(" \r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            15793,
            130,
            true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds btnIncludeAdd. It is configured like btnExcludeAdd and subscribes the same
        /// btnFilterAdd_Click handler once, using the same remove-then-add pair.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlbtnIncludeAdd() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            this.btnIncludeAdd = @__ctrl = new global::System.Web.UI.WebControls.Button();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "btnIncludeAdd";
            @__ctrl.Text = "Add";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100px", global::System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Click -= new System.EventHandler(this.btnFilterAdd_Click);
            @__ctrl.Click += new System.EventHandler(this.btnFilterAdd_Click);
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            15923,
            102,
            false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the button row and opens a cell spanning both columns, the place for the include
        /// section's grid.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control100() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"grid\" colspan=\"2\">\r\n                                ");
            @__ctrl.TemplateControl = this;
            this.__PageInspector_SetTraceData(new global::System.Object[] {
            @__ctrl,
            null,
            16025,
            189,
            true});
            return @__ctrl;
        }
    }
}
