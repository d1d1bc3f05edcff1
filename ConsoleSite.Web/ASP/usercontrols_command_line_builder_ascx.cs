/*
 * Builds the scheduling part of a command-line builder form as a tree of ASP.NET controls, one
 * builder method per control. Each server-control builder creates its control, stores it in the
 * matching field, applies the page's stylesheet skin, sets its ID and properties, and returns it
 * to the builder that called it. Containers attach children through
 * IParserAccessor.AddParsedSubObject in a fixed order, and LiteralControl pieces carry raw HTML
 * that opens and closes table rows and cells between the widgets. That call order is what keeps
 * the markup balanced. The trigger rows pair a caption with a drop-down of no/analyze/sync values,
 * sometimes followed by delay or interval text boxes.
 */
namespace ASP {
    using System.Web;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    using System.Web.UI.WebControls;
    using System.Web.UI.HtmlControls;
    
    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder {
        
        /// <summary>
        /// Builds the caption at the head of the retry-limit row in pnlSchedulingRunOptions, which
        /// adds it as its fourteenth child. The label sits just before the literal that closes its
        /// cell and opens the cell holding txtNumRetry.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlLabel5() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            // The field is assigned before any property is set, so the field and the returned
            // object are the same instance, and it is already configured by the time the panel
            // adds it.
            this.Label5 = @__ctrl;
            
            // The stylesheet skin is applied before ID, Text and Width are set, so the values set
            // below override whatever the theme skin supplies for a Label.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Label5";
            @__ctrl.Text = "Limit Retry Attempts:";
            // The fixed 150-pixel width matches the other captions in this file (lblOnFileChange,
            // lblOnFoldersConnect, lblOnGSStart, lblPeriodically, lblOnLogoff), so the controls
            // after each caption start at the same horizontal position.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            
            // The last array element is true in every literal builder in this file and false in
            // every server-control builder. ListItem builders make no such call.
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22280, 83, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Returns a literal that closes the cell holding Label5 and opens a right-aligned cell
        /// with the lead-in sentence. It leaves that td open for txtNumRetry, and
        /// __BuildControl__control137 closes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control136() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td" +
                    " class=\"text_inline_right\">On failure, retry this job up to\r\n                " +
                    "                ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22363, 169, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 60-pixel retry-count box that sits inside the right-aligned cell opened by
        /// __BuildControl__control136. The surrounding text tells the user that 0 means no limit.
        /// This builder sets no Text, so the box starts empty unless other code fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtNumRetry() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
            // The field is set first so that code working with txtNumRetry reads the same TextBox
            // the panel renders.
            this.txtNumRetry = @__ctrl;
            
            // The skin comes before Width so the 60-pixel width set below is the value that
            // sticks.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtNumRetry";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(60D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.CssClass = "=little_padding";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22532, 89, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// The panel's final literal finishes the retry sentence, then closes the open td, the row
        /// and the whole table. Any child added to the panel after this one would render outside
        /// that table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control137() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    times (\'0\' if no limit)\r" +
                    "\n                                </td>\r\n                            </" +
                    "tr>\r\n                        </table>\r\n                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22621, 191, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the run-options panel and fills it with seventeen children. Literals hold the odd
        /// positions and server controls the even ones. The server controls form four
        /// caption/text-box pairs: Label2 and txtFirstTime, Label6 and txtFrequency, Label4 and
        /// txtNumRuns, Label5 and txtNumRetry.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlpnlSchedulingRunOptions() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            
            // The field is stored before the children are built, so pnlSchedulingRunOptions
            // already refers to this panel while its contents are being attached.
            this.pnlSchedulingRunOptions = @__ctrl;
            
            // Setting TemplateControl ties the panel to this user control as its owning template.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "pnlSchedulingRunOptions";
            // Visible is set to true here, so the panel and all seventeen children render unless
            // other code hides the panel later.
            @__ctrl.Visible = true;
            System.Web.UI.LiteralControl __ctrl1;
            System.Web.UI.WebControls.Label __ctrl2;
            System.Web.UI.LiteralControl __ctrl3;
            System.Web.UI.WebControls.TextBox __ctrl4;
            System.Web.UI.LiteralControl __ctrl5;
            System.Web.UI.WebControls.Label __ctrl6;
            System.Web.UI.LiteralControl __ctrl7;
            System.Web.UI.WebControls.TextBox __ctrl8;
            System.Web.UI.LiteralControl __ctrl9;
            System.Web.UI.WebControls.Label __ctrl10;
            System.Web.UI.LiteralControl __ctrl11;
            System.Web.UI.WebControls.TextBox __ctrl12;
            System.Web.UI.LiteralControl __ctrl13;
            System.Web.UI.WebControls.Label __ctrl14;
            System.Web.UI.LiteralControl __ctrl15;
            System.Web.UI.WebControls.TextBox __ctrl16;
            System.Web.UI.LiteralControl __ctrl17;
            
            // AddParsedSubObject appends each child to the panel in call order, and the panel
            // renders them in that order. Moving a call would separate a literal's open tag from
            // the literal that closes it and break the table markup.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The children are built one at a time, each built and added before the next is built.
            // Every field such as Label2 or txtFirstTime is therefore already set by the time the
            // next builder runs.
            __ctrl1 = this.__BuildControl__control129();
            @__parser.AddParsedSubObject(__ctrl1);
            __ctrl2 = this.__BuildControlLabel2();
            @__parser.AddParsedSubObject(__ctrl2);
            __ctrl3 = this.__BuildControl__control130();
            @__parser.AddParsedSubObject(__ctrl3);
            __ctrl4 = this.__BuildControltxtFirstTime();
            @__parser.AddParsedSubObject(__ctrl4);
            __ctrl5 = this.__BuildControl__control131();
            @__parser.AddParsedSubObject(__ctrl5);
            __ctrl6 = this.__BuildControlLabel6();
            @__parser.AddParsedSubObject(__ctrl6);
            __ctrl7 = this.__BuildControl__control132();
            @__parser.AddParsedSubObject(__ctrl7);
            __ctrl8 = this.__BuildControltxtFrequency();
            @__parser.AddParsedSubObject(__ctrl8);
            __ctrl9 = this.__BuildControl__control133();
            @__parser.AddParsedSubObject(__ctrl9);
            __ctrl10 = this.__BuildControlLabel4();
            @__parser.AddParsedSubObject(__ctrl10);
            __ctrl11 = this.__BuildControl__control134();
            @__parser.AddParsedSubObject(__ctrl11);
            __ctrl12 = this.__BuildControltxtNumRuns();
            @__parser.AddParsedSubObject(__ctrl12);
            __ctrl13 = this.__BuildControl__control135();
            @__parser.AddParsedSubObject(__ctrl13);
            // These four calls form the retry row: caption, literal opening the text cell,
            // txtNumRetry, and the literal that closes the cell, the row and the table.
            __ctrl14 = this.__BuildControlLabel5();
            @__parser.AddParsedSubObject(__ctrl14);
            __ctrl15 = this.__BuildControl__control136();
            @__parser.AddParsedSubObject(__ctrl15);
            __ctrl16 = this.__BuildControltxtNumRetry();
            @__parser.AddParsedSubObject(__ctrl16);
            __ctrl17 = this.__BuildControl__control137();
            @__parser.AddParsedSubObject(__ctrl17);

            // The trace call for the panel runs after all seventeen children are attached.
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 20367, 2457, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Returns a whitespace-only literal between blocks. It is the only literal in this file
        /// whose TemplateControl is set to this user control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control138() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n\r\n                    ");
            @__ctrl.TemplateControl = this;

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22824, 24, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Opens the table of trigger rows with class tableGeneral and its first row. That row has
        /// a single cell spanning three columns, which holds lblOnFileChange, the file-change
        /// drop-down and its delay box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control139() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                        <table class=\"tableGeneral\">\r\n                            <" +
                    "tr class=\"text_inline\">\r\n                                <td colspan=" +
                    "\"3\">\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 22912, 196, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption for the file-change trigger. Its asterisk points to the two-part
        /// warning in lblOnFileWarning and lblOnFileWarning2, which renders in the next row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnFileChange() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnFileChange = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnFileChange";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            // Text is set after the skin, so a skinned Text value cannot replace this caption.
            @__ctrl.Text = "On File Change (*)";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23108, 89, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Returns whitespace only. It separates the caption from ddlOnFileChange inside the same
        /// three-column cell without adding any tags.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control140() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23197, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Value "no" is what the server reads back from SelectedValue when this entry is chosen.
        /// Text is only the visible label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control142() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        /// <summary>
        /// Value "analyze" is the middle option and ends up at index 1 in the file-change list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control143() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze Only";
            @__ctrl.Value = "analyze";
            return @__ctrl;
        }
        
        /// <summary>
        /// Value "sync" is the last option, at index 2 in every three-item list here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control144() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the three options to the list's Items collection in the order no, analyze, sync.
        /// Nothing marks an item as selected, so a DropDownList renders with the first entry, "Do
        /// Nothing", selected by default.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control141(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl0;
            __ctrl0 = this.__BuildControl__control142();
            @__ctrl.Add(__ctrl0);
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control143();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control144();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the action drop-down for the file-change trigger. It gets its own ListItem
        /// objects rather than sharing them with the other lists, so setting Selected on one list's
        /// item cannot change another list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlOnFileChange() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            
            this.ddlOnFileChange = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlOnFileChange";
            // Items are added only after the ID and skin are set, so they are already present when
            // the list is returned to its parent.
            this.__BuildControl__control141(@__ctrl.Items);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23235, 387, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Returns the "Delay:" lead-in that sits between ddlOnFileChange and txtOnFileChangeDelay
        /// in the same cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control145() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    Delay:\r\n              " +
                    "                      ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23622, 82, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the narrow 30-pixel delay box for the file-change trigger. The literal after it
        /// ends with "sec.", so the number entered is presented as seconds.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtOnFileChangeDelay() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
            this.txtOnFileChangeDelay = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtOnFileChangeDelay";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            // It starts at "0", unlike txtOnGSStart, which has no preset text. A fresh form
            // therefore shows a zero delay here and an empty box for the start delay.
            @__ctrl.Text = "0";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23704, 78, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Literal that ends the delay with "sec." and closes the file-change row. It then opens a
        /// new row with a plain td, which has no colspan unlike the other trigger rows, to hold the
        /// two warning labels.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control146() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    sec.\r\n             " +
                    "                   </td>\r\n                            </tr>\r\n       " +
                    "                     <tr class=\"text_inline\">\r\n                    " +
                    "            <td>\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 23782, 246, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// First half of the red warning about file-change triggers. Its sentence ends mid-phrase
        /// and is finished by lblOnFileWarning2, so the two need to be shown or hidden together to
        /// read correctly.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnFileWarning() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnFileWarning = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnFileWarning";
            // Both warning labels start hidden. A hidden server control renders no markup at all,
            // so the warning row is empty until some code sets Visible to true.
            @__ctrl.Visible = false;
            @__ctrl.ForeColor = System.Drawing.Color.Red;
            @__ctrl.Text = "* Due to Windows limitations, \'On File Change\' should";
            // Font.Size uses the named FontUnit.Small rather than a pixel size, so the text scales
            // with the browser's small font setting.
            @__ctrl.Font.Size = System.Web.UI.WebControls.FontUnit.Small;
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24028, 161, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace between the two warning labels, so the two sentence halves render with a
        /// separating space when both are shown.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control147() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24189, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Second half of the file-change warning, completing the sentence started by
        /// lblOnFileWarning with the same red color and small size.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnFileWarning2() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnFileWarning2 = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnFileWarning2";
            // Also hidden by default, matching lblOnFileWarning.
            @__ctrl.Visible = false;
            @__ctrl.ForeColor = System.Drawing.Color.Red;
            @__ctrl.Text = "be used on subfolders, and NOT root drives.";
            @__ctrl.Font.Size = System.Web.UI.WebControls.FontUnit.Small;
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24227, 152, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the warning cell and row, then opens the folders-connect row with a cell spanning
        /// three columns. The markup text is the same as __BuildControl__control154's.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control148() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                     " +
                    "       </tr>\r\n                            <tr class=\"text_inline\">\r\n   " +
                    "                             <td colspan=\"3\">\r\n               " +
                    "                     ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24379, 216, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for the folders-connect trigger. Unlike the file-change caption it has no
        /// asterisk, because no warning row is tied to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnFoldersConnect() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnFoldersConnect = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnFoldersConnect";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = "On Folders Connect";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24595, 93, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace between lblOnFoldersConnect and ddlOnFoldersConnect in the same cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control149() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24688, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// First option of the folders-connect list, with the same Text and Value as the
        /// file-change list but a separate object.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control151() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control152() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze Only";
            @__ctrl.Value = "analyze";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control153() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the folders-connect list with the same three values in the same order, so index 0,
        /// 1 and 2 mean no, analyze and sync, as in ddlOnFileChange.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control150(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl0;
            __ctrl0 = this.__BuildControl__control151();
            @__ctrl.Add(__ctrl0);
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control152();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control153();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the folders-connect action drop-down. Unlike the file-change row, no delay box
        /// follows it before the row is closed by __BuildControl__control154.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlOnFoldersConnect() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            
            this.ddlOnFoldersConnect = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlOnFoldersConnect";
            this.__BuildControl__control150(@__ctrl.Items);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 24726, 391, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that ends the folders-connect row and starts the next one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control154() {
            System.Web.UI.LiteralControl @__ctrl;
            // Closes the On Folders Connect row and opens the On GalraTro start row, spanning 3
            // columns.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                     " +
                    "       </tr>\r\n                            <tr class=\"text_inline\">\r\n   " +
                    "                             <td colspan=\"3\">\r\n               " +
                    "                     ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25117, 216, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for the row that reacts to GalraTro starting, using the same 150-pixel width as
        /// the other trigger captions.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnGSStart() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnGSStart = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnGSStart";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = "On GalraTro start";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25333, 85, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace between lblOnGSStart and ddlOnGSStart.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control155() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25418, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// "Do Nothing" with value "no", the default entry of ddlOnGSStart.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control157() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control158() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze Only";
            @__ctrl.Value = "analyze";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control159() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the start-trigger list with the same three values in the order no, analyze, sync,
        /// again with its own ListItem objects.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control156(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl0;
            __ctrl0 = this.__BuildControl__control157();
            @__ctrl.Add(__ctrl0);
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control158();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control159();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the action drop-down for the start trigger. Its delay box follows after the
        /// "Delay:" literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlOnGSStart() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            
            this.ddlOnGSStart = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlOnGSStart";
            this.__BuildControl__control156(@__ctrl.Items);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25456, 384, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// "Delay:" lead-in for the start trigger, the same text as the file-change row's
        /// __BuildControl__control145.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control160() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    Delay:\r\n              " +
                    "                      ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25840, 82, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 30-pixel delay box for the start trigger. It sets no Text, so unlike
        /// txtOnFileChangeDelay it starts empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtOnGSStart() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
            this.txtOnGSStart = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtOnGSStart";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25922, 61, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal whose text is the same as __BuildControl__control169's, except that
        /// this one follows the seconds box instead of the minutes box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control161() {
            System.Web.UI.LiteralControl @__ctrl;
            // Closes the On GalraTro start row and opens the Periodically row, spanning 3 columns.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    sec.\r\n             " +
                    "                   </td>\r\n                            </tr>\r\n       " +
                    "                     <tr class=\"text_inline\">\r\n                    " +
                    "            <td colspan=\"3\">\r\n                                    " +
                    "");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 25983, 258, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for the periodic trigger. Its row holds a drop-down and then hour and minute
        /// boxes instead of a single delay.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblPeriodically() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblPeriodically = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblPeriodically";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = "Periodically";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26241, 83, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace between lblPeriodically and ddlPeriodically.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control162() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26324, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Default "no" entry for the periodic list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control164() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control165() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze Only";
            @__ctrl.Value = "analyze";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control166() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Gives the periodic list the same three options in the same order as the other
        /// three-option lists, so a single index-to-value mapping covers all four.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control163(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl0;
            __ctrl0 = this.__BuildControl__control164();
            @__ctrl.Add(__ctrl0);
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control165();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control166();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the periodic action drop-down. The interval that follows is split across
        /// txtPeriodicallyHour and txtPeriodicallyMinute.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlPeriodically() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            
            this.ddlPeriodically = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlPeriodically";
            this.__BuildControl__control163(@__ctrl.Items);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26362, 387, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// "Every:" lead-in that introduces the hour and minute boxes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control167() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    Every:\r\n              " +
                    "                      ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26749, 82, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the hour part of the period. It has no preset text, and the literal after it
        /// labels it "h.".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtPeriodicallyHour() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
            this.txtPeriodicallyHour = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtPeriodicallyHour";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26831, 68, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Puts "h." between the hour and minute boxes. For example, entering 1 and 30 reads as
        /// "Every: 1 h. 30 min.".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control168() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    h.\r\n            " +
                    "                        ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26899, 78, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the minute part of the period, the same 30-pixel width with no preset text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControltxtPeriodicallyMinute() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
            this.txtPeriodicallyMinute = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "txtPeriodicallyMinute";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 26977, 70, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Ends the period with "min.", closes the periodic row and opens the logoff row with a
        /// cell spanning three columns.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control169() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    min.\r\n             " +
                    "                   </td>\r\n                            </tr>\r\n       " +
                    "                     <tr class=\"text_inline\">\r\n                    " +
                    "            <td colspan=\"3\">\r\n                                    " +
                    "");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27047, 258, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// Caption for the logoff trigger row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControllblOnLogoff() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            
            this.lblOnLogoff = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "lblOnLogoff";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = "On Logoff";
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27305, 76, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace between lblOnLogoff and ddlOnLogoff.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control170() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27381, 38, true });

            return @__ctrl;
        }
        
        /// <summary>
        /// "Do Nothing" with value "no", at index 0 of the logoff list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control172() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Do Nothing";
            @__ctrl.Value = "no";
            return @__ctrl;
        }
        
        /// <summary>
        /// "Analyze and Sync" with value "sync". In this list it sits at index 1, not index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control173() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Analyze and Sync";
            @__ctrl.Value = "sync";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds only two options, no and sync, with no analyze entry. Code that reads ddlOnLogoff
        /// by index must treat index 1 as sync here, while in the other lists index 1 is analyze.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control171(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl0;
            __ctrl0 = this.__BuildControl__control172();
            @__ctrl.Add(__ctrl0);
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control173();
            @__ctrl.Add(__ctrl1);
        }
        
        /// <summary>
        /// Builds the logoff action drop-down. It is the only trigger list with two options, and no
        /// delay or interval box follows it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlddlOnLogoff() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.DropDownList();
            
            this.ddlOnLogoff = @__ctrl;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ddlOnLogoff";
            this.__BuildControl__control171(@__ctrl.Items);
            
            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27419, 289, false });

            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the logoff row and opens another row whose cell spans two columns rather than the
        /// three used by the trigger rows above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control174() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                     " +
                    "       </tr>\r\n                            <tr class=\"text_inline\">\r\n   " +
                    "                             <td colspan=\"2\">\r\n               " +
                    "                     ");

            __PageInspector_SetTraceData(new object[] { @__ctrl, null, 27708, 216, true });

            return @__ctrl;
        }
    }
}
#pragma warning restore 1591
