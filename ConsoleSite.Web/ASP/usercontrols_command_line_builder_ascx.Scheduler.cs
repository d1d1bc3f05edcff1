/*
 * Builds the server controls for the scheduling section of the command line builder user control.
 * That section has the On Schedule row and the Configure button inside pnlSchedulingGUI, the
 * five-box schedule table inside pnlSchedulerConfig, and the general option rows for unattended
 * mode, lock waiting, a sync-percent limit and conflict handling. Each builder for a named control
 * creates one control, stores it in its field, applies the page's stylesheet skin before setting
 * the ID and other properties, and returns it to the builder that owns its parent. The two panel
 * builders call their child builders in page order and add each result through IParserAccessor,
 * with literal HTML fragments between the controls, so the order of the calls is the order of the
 * rendered markup. btnConfigScheduler and chkSyncPercent subscribe to server event handlers, and
 * the list item builders fill item collections with short lowercase value tokens that are read
 * instead of the display text.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.Routing;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder {
        
        /// <summary>
        /// Creates the On Schedule row label, stores it in lblOnSchedule and returns it so that
        /// pnlSchedulingGUI can add it as a child. DebuggerNonUserCodeAttribute marks the method as
        /// non-user code, so a debugger running with Just My Code steps over it instead of into it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnSchedule() {
            System.Web.UI.WebControls.Label @__ctrl;
            // A new Label is created on every call, so each build of the control tree starts from
            // a fresh object that carries no state from an earlier request until view state is
            // loaded into it.
            @__ctrl = new System.Web.UI.WebControls.Label();
            // The field is assigned before any property is set, so the field and the returned
            // control are the same object from here on. Reassigning the field later would not
            // change which control the panel renders, because the panel adds the returned
            // reference.
            this.lblOnSchedule = @__ctrl;
            // The skin is applied before the explicit properties below, so ID, Width and Text set
            // here override any skin values for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // FindControl lookups and any markup or script that targets this control go through
            // this exact ID string, so a rename here has to be matched wherever the old ID is
            // used.
            @__ctrl.ID = "lblOnSchedule";
            // The fixed 150 px width lines this label up with the other row labels in the
            // scheduling table.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = "On Schedule";
            // Before returning, the new control is passed together with fixed numbers to
            // __PageInspector_SetTraceData. The list item builders below skip this call and only
            // hand their items to a collection.
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27924, 80, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the whitespace between the On Schedule label and its drop-down. It holds only a
        /// line break and spaces, which the browser collapses into at most one space between the
        /// two inline elements.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control175() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28004, 38, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first item of the schedule action list. List items are not stored in fields,
        /// so code reaches them only through ddlOnSchedule.Items, by index or by value.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control177() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            // Only Text and Value are set, so Selected stays false and the list decides the
            // selection itself.
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            // This value token, not the display text, is what server code reads. The same "no"
            // token is also used by the conflict list, so code must know which list a value came
            // from.
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second schedule action. Any comparison against the list's SelectedValue must
        /// use the exact lowercase token analyze, because the display text Analyze is never posted.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control178() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze";
            @__ctrl.Value = "analyze";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the third and last schedule action, with the token sync. The three tokens are
        /// distinct, so SelectedValue alone tells which action was chosen without looking at
        /// display text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control179() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the given collection with the three schedule actions in a fixed order, so their
        /// indexes are stable: 0 for no, 1 for analyze, 2 for sync. Code that uses SelectedIndex
        /// instead of SelectedValue depends on this order. Add appends, so calling this twice on
        /// one collection would list every action twice.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control176(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl1 = this.__BuildControl__control177();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2 = this.__BuildControl__control178();
            @__ctrl.Add(__ctrl2);
            System.Web.UI.WebControls.ListItem __ctrl3 = this.__BuildControl__control179();
            @__ctrl.Add(__ctrl3);
        }
        
        /// <summary>
        /// Creates the schedule action drop-down, stores it in ddlOnSchedule and fills it with the
        /// three actions. pnlSchedulingGUI adds it right after the On Schedule label and its
        /// whitespace literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlOnSchedule() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            this.ddlOnSchedule = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // On postback ASP.NET reads the value posted under the name derived from this ID and
            // selects the item whose Value matches it. The value tokens, not the display texts,
            // are what travel in the form post.
            @__ctrl.ID = "ddlOnSchedule";
            // The items are added in display order, and the first one, "Do Nothing", becomes the
            // default selection when nothing else is chosen.
            this.__BuildControl__control176(@__ctrl.Items);
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28042, 368, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the cell holding the drop-down and opens the next cell of
        /// the same row, where the Configure button goes. The empty string appended at the end adds
        /// nothing to the markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control180() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td>\r\n                                    " +
                    "");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28410, 115, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the Configure button, stores it in btnConfigScheduler and subscribes
        /// btnConfigScheduler_Click to its Click event. A Button submits the form by default, so a
        /// click posts back, and the handler runs during postback event handling, after the posted
        /// values of the other controls on the page have been loaded.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button __BuildControlbtnConfigScheduler() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.btnConfigScheduler = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Text is set before ID here, while most builders set ID first. Either order gives the
            // same result because neither property depends on the other.
            @__ctrl.Text = "Configure";
            @__ctrl.ID = "btnConfigScheduler";
            // The handler is removed before it is added so that building this button again never
            // leaves two subscriptions, which would run btnConfigScheduler_Click twice per click.
            @__ctrl.Click -= new System.EventHandler(this.btnConfigScheduler_Click);
            @__ctrl.Click += new System.EventHandler(this.btnConfigScheduler_Click);
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28525, 118, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the last child of pnlSchedulingGUI, which closes the button's cell, its row and
        /// the table holding the scheduling rows. Hiding the panel therefore drops these closing
        /// tags together with the opening ones.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control181() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n        " +
                    "                </table>\r\n                    ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28643, 130, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the scheduling panel and stores it in pnlSchedulingGUI. It holds the rows
        /// labelled by lblOnFileChange, lblOnFileWarning, lblOnFileWarning2, lblOnFoldersConnect,
        /// lblOnGSStart, lblPeriodically, lblOnLogoff and lblOnSchedule, with their lists and text
        /// boxes, and ends with the Configure button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlpnlSchedulingGUI() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.pnlSchedulingGUI = @__ctrl;
            // Setting TemplateControl makes this user control, not the hosting page, the template
            // that the panel belongs to, and relative paths resolved from inside the panel use
            // that template.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "pnlSchedulingGUI";
            // The whole scheduling block starts hidden. Controls with Visible false are not
            // rendered at all, not just hidden with CSS, so server code must set Visible to true
            // before any of these fields reach the browser.
            @__ctrl.Visible = false;
            // Children are added in the order they appear on the page. Each literal closes or
            // opens table cells around the next control, so removing or reordering one literal
            // leaves unbalanced HTML.
            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control139();
            // The panel is used through IParserAccessor so that every child goes through
            // AddParsedSubObject, which for a Panel appends the child to its Controls collection
            // in call order.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControllblOnFileChange();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control140();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.WebControls.DropDownList __ctrl4 = this.__BuildControlddlOnFileChange();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5 = this.__BuildControl__control145();
            __parser.AddParsedSubObject(__ctrl5);
            System.Web.UI.WebControls.TextBox __ctrl6 = this.__BuildControltxtOnFileChangeDelay();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7 = this.__BuildControl__control146();
            __parser.AddParsedSubObject(__ctrl7);
            System.Web.UI.WebControls.Label __ctrl8 = this.__BuildControllblOnFileWarning();
            __parser.AddParsedSubObject(__ctrl8);
            System.Web.UI.LiteralControl __ctrl9 = this.__BuildControl__control147();
            __parser.AddParsedSubObject(__ctrl9);
            System.Web.UI.WebControls.Label __ctrl10 = this.__BuildControllblOnFileWarning2();
            __parser.AddParsedSubObject(__ctrl10);
            System.Web.UI.LiteralControl __ctrl11 = this.__BuildControl__control148();
            __parser.AddParsedSubObject(__ctrl11);
            System.Web.UI.WebControls.Label __ctrl12 = this.__BuildControllblOnFoldersConnect();
            __parser.AddParsedSubObject(__ctrl12);
            System.Web.UI.LiteralControl __ctrl13 = this.__BuildControl__control149();
            __parser.AddParsedSubObject(__ctrl13);
            System.Web.UI.WebControls.DropDownList __ctrl14 = this.__BuildControlddlOnFoldersConnect();
            __parser.AddParsedSubObject(__ctrl14);
            System.Web.UI.LiteralControl __ctrl15 = this.__BuildControl__control154();
            __parser.AddParsedSubObject(__ctrl15);
            System.Web.UI.WebControls.Label __ctrl16 = this.__BuildControllblOnGSStart();
            __parser.AddParsedSubObject(__ctrl16);
            System.Web.UI.LiteralControl __ctrl17 = this.__BuildControl__control155();
            __parser.AddParsedSubObject(__ctrl17);
            System.Web.UI.WebControls.DropDownList __ctrl18 = this.__BuildControlddlOnGSStart();
            __parser.AddParsedSubObject(__ctrl18);
            System.Web.UI.LiteralControl __ctrl19 = this.__BuildControl__control160();
            __parser.AddParsedSubObject(__ctrl19);
            System.Web.UI.WebControls.TextBox __ctrl20 = this.__BuildControltxtOnGSStart();
            __parser.AddParsedSubObject(__ctrl20);
            System.Web.UI.LiteralControl __ctrl21 = this.__BuildControl__control161();
            __parser.AddParsedSubObject(__ctrl21);
            System.Web.UI.WebControls.Label __ctrl22 = this.__BuildControllblPeriodically();
            __parser.AddParsedSubObject(__ctrl22);
            System.Web.UI.LiteralControl __ctrl23 = this.__BuildControl__control162();
            __parser.AddParsedSubObject(__ctrl23);
            System.Web.UI.WebControls.DropDownList __ctrl24 = this.__BuildControlddlPeriodically();
            __parser.AddParsedSubObject(__ctrl24);
            System.Web.UI.LiteralControl __ctrl25 = this.__BuildControl__control167();
            __parser.AddParsedSubObject(__ctrl25);
            // The hour and minute boxes of the periodic row are added back to back, separated only
            // by the literal between them, so both sit in the markup that the surrounding literals
            // open and close.
            System.Web.UI.WebControls.TextBox __ctrl26 = this.__BuildControltxtPeriodicallyHour();
            __parser.AddParsedSubObject(__ctrl26);
            System.Web.UI.LiteralControl __ctrl27 = this.__BuildControl__control168();
            __parser.AddParsedSubObject(__ctrl27);
            System.Web.UI.WebControls.TextBox __ctrl28 = this.__BuildControltxtPeriodicallyMinute();
            __parser.AddParsedSubObject(__ctrl28);
            System.Web.UI.LiteralControl __ctrl29 = this.__BuildControl__control169();
            __parser.AddParsedSubObject(__ctrl29);
            System.Web.UI.WebControls.Label __ctrl30 = this.__BuildControllblOnLogoff();
            __parser.AddParsedSubObject(__ctrl30);
            System.Web.UI.LiteralControl __ctrl31 = this.__BuildControl__control170();
            __parser.AddParsedSubObject(__ctrl31);
            System.Web.UI.WebControls.DropDownList __ctrl32 = this.__BuildControlddlOnLogoff();
            __parser.AddParsedSubObject(__ctrl32);
            System.Web.UI.LiteralControl __ctrl33 = this.__BuildControl__control174();
            __parser.AddParsedSubObject(__ctrl33);
            // The On Schedule row built above is added here as label, whitespace literal, then
            // drop-down. It is the last labelled row before the Configure button.
            System.Web.UI.WebControls.Label __ctrl34 = this.__BuildControllblOnSchedule();
            __parser.AddParsedSubObject(__ctrl34);
            System.Web.UI.LiteralControl __ctrl35 = this.__BuildControl__control175();
            __parser.AddParsedSubObject(__ctrl35);
            System.Web.UI.WebControls.DropDownList __ctrl36 = this.__BuildControlddlOnSchedule();
            __parser.AddParsedSubObject(__ctrl36);
            System.Web.UI.LiteralControl __ctrl37 = this.__BuildControl__control180();
            __parser.AddParsedSubObject(__ctrl37);
            // The Configure button is added after the schedule drop-down and its cell-changing
            // literal, so it shares the On Schedule row, in the cell to the right of the list.
            System.Web.UI.WebControls.Button __ctrl38 = this.__BuildControlbtnConfigScheduler();
            __parser.AddParsedSubObject(__ctrl38);
            System.Web.UI.LiteralControl __ctrl39 = this.__BuildControl__control181();
            __parser.AddParsedSubObject(__ctrl39);
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22848, 5937, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal placed before pnlSchedulerConfig. Unlike the whitespace literals
        /// inside the scheduling panel, this literal and the ones after the config panel set
        /// TemplateControl, as the panel builders do.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control182() {
            System.Web.UI.LiteralControl @__ctrl;
            // This opening div is closed by the literal that follows the scheduler panel. Both
            // must stay, or the markup around the hidden panel is left unbalanced.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    <div class=\"scheduler\">\r\n                        ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28785, 71, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first child of pnlSchedulerConfig. It opens the main_sched table, the Minute
        /// row and the cell that receives txtSchedMin. Because the table is opened inside the
        /// panel, a hidden panel emits no table at all.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control183() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                            <table class =\"main_sched\">\r\n              " +
                    "                  <tr>\r\n                                    <td class =\"sched_td_item\">\r\n                  " +
                    "                      Minute:\r\n                                    </td>\r\n         " +
                    "                           <td class =\"sched_td_text\">\r\n                                    " +
                    "    ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28926, 359, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the minute text box, stores it in txtSchedMin and gives it the sched_td_textbox
        /// class. No Text is set, so the box starts empty and on postback shows whatever the
        /// browser posted for it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSchedMin() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The accepted range is shown only as hint text, 0 to 59. The box itself accepts any
            // text, so the range must be checked wherever the value is read.
            this.txtSchedMin = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Only a CSS class is set here, not Width or MaxLength, so any sizing of the five
            // schedule boxes comes from that class or from a skin.
            @__ctrl.CssClass = "sched_td_textbox";
            @__ctrl.ID = "txtSchedMin";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 29285, 74, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the Minute cell, writes the (0 to 59) hint cell, ends the
        /// row and opens the Hour row up to the cell for txtSchedHour. The hint lives only in this
        /// string, so it does not follow any change to the range accepted elsewhere.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control184() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    </td>\r\n                                 " +
                    "   <td class =\"sched_td_hint\">\r\n                                        (0 to 59" +
                    ")\r\n                                    </td>\r\n                                </tr>\r\n" +
                    "                                <tr>\r\n                                    <td class =" +
                    "\"sched_td_item\">\r\n                                        Hour:\r\n                " +
                    "                    </td>\r\n                                    <td class =\"sched_t" +
                    "d_text\">\r\n                                        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 29359, 541, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the hour box and stores it in txtSchedHour. It is built exactly like the minute
        /// box and differs only in its ID and field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSchedHour() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The hint gives 0 to 23. Nothing on the box enforces it.
            this.txtSchedHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "sched_td_textbox";
            @__ctrl.ID = "txtSchedHour";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 29900, 75, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the Hour row with its (0 to 23) hint and opens the Day Of
        /// Month row and its input cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control185() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    </td>\r\n                                 " +
                    "   <td class =\"sched_td_hint\">\r\n                                        (0 to 23" +
                    ")\r\n                                    </td>\r\n                                </tr>\r\n" +
                    "                                <tr>\r\n                                    <td class =" +
                    "\"sched_td_item\">\r\n                                        Day Of Month:\r\n        " +
                    "                            </td>\r\n                                    <td class" +
                    " =\"sched_td_text\">\r\n                                        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 29975, 549, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the day-of-month box and stores it in txtSchedDoM. A value such as 31 fits the
        /// hint for any month, and the box accepts it whatever month is entered beside it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSchedDoM() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The hint gives 0 to 31, so 0 is shown as allowed even though no month has a day 0.
            // Any check belongs where the value is read.
            this.txtSchedDoM = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "sched_td_textbox";
            @__ctrl.ID = "txtSchedDoM";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 30524, 74, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the Day Of Month row with its (0 to 31) hint and opens
        /// the Month row and its input cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control186() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    </td>\r\n                                 " +
                    "   <td class =\"sched_td_hint\">\r\n                                        (0 to 31" +
                    ")\r\n                                    </td>\r\n                                </tr>\r\n" +
                    "                                <tr>\r\n                                    <td class =" +
                    "\"sched_td_item\">\r\n                                        Month:\r\n                " +
                    "                    </td>\r\n                                    <td class =\"sched_t" +
                    "d_text\">\r\n                                        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 30598, 542, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the month box and stores it in txtSchedMonth. It is built like the other four
        /// schedule boxes, with the same class and no length limit.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSchedMonth() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The hint gives 0 to 12. As with the day of month, 0 appears in the shown range.
            this.txtSchedMonth = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "sched_td_textbox";
            @__ctrl.ID = "txtSchedMonth";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 31140, 76, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the Month row with its (0 to 12) hint and opens the Day
        /// Of Week row and its input cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control187() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    </td>\r\n                                 " +
                    "   <td class =\"sched_td_hint\">\r\n                                        (0 to 12" +
                    ")\r\n                                    </td>\r\n                                </tr>\r\n" +
                    "                                <tr>\r\n                                    <td class =" +
                    "\"sched_td_item\">\r\n                                        Day Of Week:\r\n        " +
                    "                            </td>\r\n                                    <td class" +
                    " =\"sched_td_text\">\r\n                                        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 31216, 548, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the day-of-week box and stores it in txtSchedDoW. It is the last input in the
        /// main_sched table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSchedDoW() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The hint gives 0 for Sunday up to 6 for Saturday. For example, Wednesday is entered
            // as 3.
            this.txtSchedDoW = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "sched_td_textbox";
            @__ctrl.ID = "txtSchedDoW";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 31764, 74, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the last child of pnlSchedulerConfig. It writes the day-of-week hint and closes
        /// the final row and the main_sched table, so the closing tag vanishes together with the
        /// opening tag whenever the panel is hidden.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control188() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    </td>\r\n                                 " +
                    "   <td class =\"sched_td_hint\">\r\n                                        (0=Sun to" +
                    " 6=Sat)\r\n                                    </td>\r\n                                " +
                    "</tr>\r\n                             </table>\r\n                        ");
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 31838, 313, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the schedule configuration panel, stores it in pnlSchedulerConfig and fills it
        /// with a five-row table for minute, hour, day of month, month and day of week. The five
        /// text box fields are assigned as soon as this runs, even while the panel is invisible, so
        /// server code can preset their text before showing it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlpnlSchedulerConfig() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.pnlSchedulerConfig = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "pnlSchedulerConfig";
            // Starts hidden like the scheduling panel. It is meant to be revealed by server code,
            // and the Configure button's handler is the visible entry point. Its text boxes are
            // not rendered until then.
            @__ctrl.Visible = false;
            // Same rule as the scheduling panel: the literals hold the table rows and the hint
            // text between the five boxes. Keep them paired with their text boxes.
            System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control183();
            // Eleven children are added: six literals and five text boxes, alternating. Every box
            // is preceded by the literal that opens its cell and followed by the one that closes
            // it.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.WebControls.TextBox __ctrl2 = this.__BuildControltxtSchedMin();
            __parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control184();
            __parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.WebControls.TextBox __ctrl4 = this.__BuildControltxtSchedHour();
            __parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.LiteralControl __ctrl5 = this.__BuildControl__control185();
            __parser.AddParsedSubObject(__ctrl5);
            System.Web.UI.WebControls.TextBox __ctrl6 = this.__BuildControltxtSchedDoM();
            __parser.AddParsedSubObject(__ctrl6);
            System.Web.UI.LiteralControl __ctrl7 = this.__BuildControl__control186();
            __parser.AddParsedSubObject(__ctrl7);
            System.Web.UI.WebControls.TextBox __ctrl8 = this.__BuildControltxtSchedMonth();
            __parser.AddParsedSubObject(__ctrl8);
            System.Web.UI.LiteralControl __ctrl9 = this.__BuildControl__control187();
            __parser.AddParsedSubObject(__ctrl9);
            System.Web.UI.WebControls.TextBox __ctrl10 = this.__BuildControltxtSchedDoW();
            __parser.AddParsedSubObject(__ctrl10);
            System.Web.UI.LiteralControl __ctrl11 = this.__BuildControl__control188();
            __parser.AddParsedSubObject(__ctrl11);
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 28856, 3307, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that follows the config panel. It ends with an open text_inline cell
        /// spanning all three columns, which chkUnattended fills.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control189() {
            System.Web.UI.LiteralControl @__ctrl;
            // This first closes the scheduler div opened before the panel, then starts the general
            // options table. Because it sits outside pnlSchedulerConfig, it is rendered even while
            // that panel is hidden.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <table class=\"tableGene" +
                    "ral\">\r\n                           <tr>\r\n                                <td co" +
                    "lspan=\"3\">\r\n                                    <hr />\r\n                        " +
                    "        </td>\r\n                            </tr>\r\n                            <tr>\r\n " +
                    "                               <td class=\"text_inline\" colspan=\"3\">\r\n               " +
                    "                     ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 32163, 421, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the unattended-mode checkbox and stores it in chkUnattended. No Checked value is
        /// set, so it starts unchecked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlchkUnattended() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkUnattended = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Skin first, then explicit settings. A skin cannot force a different ID or text onto
            // this control.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkUnattended";
            // The label has no space before the parenthesis. It is shown to users exactly as
            // written.
            @__ctrl.Text = "Run without User Interface(Unattended)";
            // A disabled checkbox is not sent back by the browser, so its Checked value on
            // postback comes only from server-side state. It changes only if server code enables
            // it or sets it directly.
            @__ctrl.Enabled = false;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 32584, 112, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the unattended row, draws a full-width horizontal rule
        /// row and opens the first of the two cells in the wait-for-locks row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control190() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r" +
                    "\n                            <tr>\r\n                                <td colspan=" +
                    "\"3\">\r\n                                    <hr />\r\n                                </" +
                    "td>\r\n                            </tr>\r\n\r\n                            <tr>\r\n              " +
                    "                  <td class=\"text_inline\">\r\n                                 " +
                    "   ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 32696, 408, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the wait-for-locks checkbox and stores it in chkWaitLocks. It has no
        /// AutoPostBack and no event handler, so its state reaches the server only with the next
        /// full form post.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlchkWaitLocks() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkWaitLocks = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkWaitLocks";
            // The trailing space in the text separates the label from the minutes box in the next
            // cell. Trimming it changes only the layout.
            @__ctrl.Text = "Wait for Locks to clear ";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33104, 81, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the checkbox cell and opens the right-aligned
        /// text_inline_right cell that holds the minutes box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control191() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td" +
                    " class=\"text_inline_right\">\r\n                                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33185, 141, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the minutes box and stores it in txtWaitLocks. Nothing here ties it to
        /// chkWaitLocks, so the box stays editable whether or not the checkbox is ticked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtWaitLocks() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.txtWaitLocks = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtWaitLocks";
            // Width is a fixed 60 px, unlike the schedule boxes, which rely only on their CSS
            // class.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(60, System.Web.UI.WebControls.UnitType.Pixel);
            // MaxLength caps typed input at three characters in the browser, so at most 999
            // minutes. A post can still carry longer or non-numeric text, so the number must be
            // parsed and checked on the server.
            @__ctrl.MaxLength = 3;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33326, 75, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that writes the word minutes after the box, closes the row and opens
        /// the first cell of the sync-percent row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control192() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    minutes\r\n                             " +
                    "   </td>\r\n                            </tr>\r\n                            <tr>\r" +
                    "\n                                <td class=\"text_inline\">\r\n                    " +
                    "                ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33401, 249, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the sync-percent checkbox and stores it in chkSyncPercent. Its label reads on
        /// into txtSyncPercent and the % sign in the next cell: ticked with 25 typed in the box,
        /// the row reads Do not Sync if changed files more than 25 %.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlchkSyncPercent() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.chkSyncPercent = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "chkSyncPercent";
            @__ctrl.Text = "Do not Sync if changed files more than";
            // AutoPostBack makes each tick or untick of this box post the page at once, so
            // chkSyncPercent_Click runs before the user submits the rest of the form. The
            // percentage box can react to the checkbox without a full save.
            @__ctrl.AutoPostBack = true;
            // Same remove-then-add pattern as the Configure button, so one checkbox toggle runs
            // chkSyncPercent_Click exactly once.
            @__ctrl.CheckedChanged -= new System.EventHandler(this.chkSyncPercent_Click);
            @__ctrl.CheckedChanged += new System.EventHandler(this.chkSyncPercent_Click);
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33650, 157, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the same markup as the literal before txtWaitLocks: it closes the checkbox cell
        /// and opens the right-aligned cell, here for txtSyncPercent. The two literals are separate
        /// instances because a control can have only one parent.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control193() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td" +
                    " class=\"text_inline_right\">\r\n                                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33807, 141, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the percentage box and stores it in txtSyncPercent. It is sized like
        /// txtWaitLocks at 60 px wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtSyncPercent() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.txtSyncPercent = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtSyncPercent";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(60, System.Web.UI.WebControls.UnitType.Pixel);
            // Three characters allow up to 999 even though the unit is percent. Values above 100
            // and non-numeric text are not blocked here.
            @__ctrl.MaxLength = 3;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 33948, 77, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that writes the % sign, closes the row and opens the first cell of
        /// the conflicts row, where lblConflicts goes. The tag is written as &lt;tr &gt; with a
        /// space, which browsers parse the same as &lt;tr&gt;.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control194() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    %\r\n                                " +
                    "</td>\r\n                            </tr>\r\n                            <tr >\r\n " +
                    "                               <td class=\"text_inline\">\r\n                          " +
                    "          ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 34025, 244, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the conflicts caption and stores it in lblConflicts. With no
        /// AssociatedControlID, a Label renders as a span, not an HTML label element, so clicking
        /// the caption does not focus the list next to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblConflicts() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            this.lblConflicts = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblConflicts";
            @__ctrl.Text = "Automatically resolve conflicts";
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 34269, 95, false });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that closes the caption cell and opens the right-aligned cell for the
        /// conflict option list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control195() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td" +
                    " class=\"text_inline_right\">\r\n                                    ");
            @__ctrl.TemplateControl = this;
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 34364, 141, true });
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first conflict option, Do Not Copy, at index 0 of its collection.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control197() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Not Copy";
            // Same "no" token as the schedule action list, here meaning conflicting files are not
            // copied.
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the conflict option with the token left, at index 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control198() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Left Side Wins";
            @__ctrl.Value = "left";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the conflict option with the token right, at index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control199() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Right Side Wins";
            @__ctrl.Value = "right";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the conflict option with the token newer, at index 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control200() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Newer Files Win";
            @__ctrl.Value = "newer";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the last conflict option, Stop Sync, at index 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control201() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Stop Sync";
            // The value is a single lowercase word with no space, unlike its display text "Stop
            // Sync". Code that matches values must use "stopsync".
            @__ctrl.Value = "stopsync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the given collection with the five conflict options in order: no, left, right,
        /// newer, stopsync. Each value is distinct within this list, so SelectedValue alone
        /// identifies the choice. Because the items are appended, callers must pass a collection
        /// that does not already hold them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control196(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl1 = this.__BuildControl__control197();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2 = this.__BuildControl__control198();
            @__ctrl.Add(__ctrl2);
            System.Web.UI.WebControls.ListItem __ctrl3 = this.__BuildControl__control199();
            @__ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4 = this.__BuildControl__control200();
            @__ctrl.Add(__ctrl4);
            System.Web.UI.WebControls.ListItem __ctrl5 = this.__BuildControl__control201();
            @__ctrl.Add(__ctrl5);
        }
    }
}
