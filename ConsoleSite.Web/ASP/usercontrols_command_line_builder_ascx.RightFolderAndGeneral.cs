/*
 * Builds, in code, the control tree for a right-folder tab panel and the start of a "General"
 * settings tab in the command-line builder user control. Each builder method creates one control
 * or literal, stores it in its field when it has one, applies the page's stylesheet skin, sets its
 * properties and returns it. Template methods such as __BuildControl__control35 and
 * __BuildControl__control43 add these pieces to a container through
 * IParserAccessor.AddParsedSubObject, so the order of calls is the order of the rendered HTML. The
 * literal strings open table rows and cells that later literals close, so controls and literals
 * must stay in sequence for the markup to remain well formed. Several checkboxes and one dropdown
 * use AutoPostBack to call SetFieldEnabled_FormCall, prev_Click or past_Click on the server as
 * soon as the user changes them.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Diagnostics;
using AjaxControlToolkit;

namespace ASP
{
    public partial class usercontrols_command_line_builder_ascx : Web.command_line_builder
    {
        /// <summary>
        /// Creates the UpdatePanel2 field. Its content is not built here: CompiledTemplateBuilder
        /// only wraps __BuildControl__control37, which runs when the panel instantiates its
        /// template. Conditional mode means a partial postback refreshes this panel only when its
        /// own triggers or child controls post back, or when Update is called, not on every async
        /// postback on the page.
        /// </summary>
        private UpdatePanel __BuildControlUpdatePanel2()
        {
            UpdatePanel2 = new UpdatePanel();
            UpdatePanel2.TemplateControl = this;
            UpdatePanel2.ContentTemplate = new CompiledTemplateBuilder(__BuildControl__control37);
            UpdatePanel2.ID = "UpdatePanel2";
            UpdatePanel2.Visible = true;
            UpdatePanel2.UpdateMode = UpdatePanelUpdateMode.Conditional;
            return UpdatePanel2;
        }

        /// <summary>
        /// Trailing whitespace after UpdatePanel2 inside the tab content. It adds no markup of its
        /// own.
        /// </summary>
        private LiteralControl __BuildControl__control40()
        {
            LiteralControl literal = new LiteralControl("\r\n            ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Content template of tbpnRightFolder. Children are added in render order: the leading
        /// piece from __BuildControl__control36, then the update panel, then trailing whitespace.
        /// Reordering these calls changes where the panel appears in the tab.
        /// </summary>
        private void __BuildControl__control35(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(__BuildControl__control36());
            parser.AddParsedSubObject(__BuildControlUpdatePanel2());
            parser.AddParsedSubObject(__BuildControl__control40());
        }

        /// <summary>
        /// Both templates are delegates here and run later, when the TabPanel instantiates them.
        /// ApplyStyleSheetSkin runs before the ID and other properties are assigned, so values set
        /// explicitly below override the ones from the stylesheet theme.
        /// </summary>
        private TabPanel __BuildControltbpnRightFolder()
        {
            tbpnRightFolder = new TabPanel();
            tbpnRightFolder.ApplyStyleSheetSkin(Page);
            tbpnRightFolder.HeaderTemplate = new CompiledTemplateBuilder(__BuildControl__control32);
            tbpnRightFolder.ContentTemplate = new CompiledTemplateBuilder(__BuildControl__control35);
            tbpnRightFolder.ID = "tbpnRightFolder";
            tbpnRightFolder.Visible = true;
            return tbpnRightFolder;
        }

        /// <summary>
        /// Whitespace between sibling tab panels. It contributes only text to the output.
        /// </summary>
        private LiteralControl __BuildControl__control41()
        {
            return new LiteralControl("\r\n        \r\n        \r\n        \r\n          ");
        }

        private LiteralControl __BuildControl__control42()
        {
            return new LiteralControl("\r\n        ");
        }

        /// <summary>
        /// Opens the header &lt;div&gt;. It stays open across Image3 and is closed by the literal
        /// from __BuildControl__control45.
        /// </summary>
        private LiteralControl __BuildControl__control44()
        {
            LiteralControl literal = new LiteralControl("\r\n                <div>\r\n                    ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// "~/" makes the URL application-relative, and it is resolved against the application root
        /// when the control renders. The CSS class is written through Attributes, so "left" is
        /// emitted verbatim as a class attribute on the &lt;img&gt; tag.
        /// </summary>
        private Image __BuildControlImage3()
        {
            Image3 = new Image();
            Image3.TemplateControl = this;
            Image3.ApplyStyleSheetSkin(Page);
            Image3.ID = "Image3";
            Image3.ImageUrl = "~/images/galratro/general.png";
            Image3.Attributes["class"] = "left";
            return Image3;
        }

        /// <summary>
        /// Emits the "General" caption text and closes the &lt;div&gt; opened in
        /// __BuildControl__control44.
        /// </summary>
        private LiteralControl __BuildControl__control45()
        {
            LiteralControl literal = new LiteralControl("\r\n                    General\r\n                </div>\r\n            ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Header template with an icon followed by the "General" caption. The three calls must
        /// keep this order because the first literal opens the div and the third closes it.
        /// </summary>
        private void __BuildControl__control43(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(__BuildControl__control44());
            parser.AddParsedSubObject(__BuildControlImage3());
            parser.AddParsedSubObject(__BuildControl__control45());
        }

        private LiteralControl __BuildControl__control47()
        {
            LiteralControl literal = new LiteralControl("\r\n                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Writes the tab_header block, then opens the first tableGeneral table, its first row and
        /// first cell. That cell stays open for lblSyncDir and is closed by
        /// __BuildControl__control50.
        /// </summary>
        private LiteralControl __BuildControl__control49()
        {
            LiteralControl literal = new LiteralControl("\r\n                    <div class=\"tab_header\">\r\n                        General\r\n                    </div>\r\n\r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Caption cell for the direction dropdown. The Text is set in code and can be overwritten
        /// later by the class's own logic.
        /// </summary>
        private Label __BuildControllblSyncDir()
        {
            lblSyncDir = new Label();
            lblSyncDir.TemplateControl = this;
            lblSyncDir.ApplyStyleSheetSkin(Page);
            lblSyncDir.ID = "lblSyncDir";
            lblSyncDir.Text = "Job Type and Direction:";
            return lblSyncDir;
        }

        private LiteralControl __BuildControl__control50()
        {
            // Closes the caption cell and opens the right-aligned cell that holds ddlDirection.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// The Value strings, not the display Text, are what the server reads from SelectedValue.
        /// </summary>
        private ListItem __BuildControl__control52()
        {
            return new ListItem { Text = "Synchronize 2-Way", Value = "2way" };
        }

        private ListItem __BuildControl__control53()
        {
            return new ListItem { Text = "Backup Left to Right (1-way)", Value = "ltor", Selected = false };
        }

        private ListItem __BuildControl__control54()
        {
            return new ListItem { Text = "Backup Right to Left (1-way)", Value = "rtol", Selected = false };
        }

        /// <summary>
        /// Item order defines the indexes: "2way" at 0, "ltor" at 1 and "rtol" at 2. No item sets
        /// Selected = true, so a DropDownList renders index 0, "2way", as the default choice.
        /// </summary>
        private void __BuildControl__control51(ListItemCollection items)
        {
            items.Add(__BuildControl__control52());
            items.Add(__BuildControl__control53());
            items.Add(__BuildControl__control54());
        }

        /// <summary>
        /// AutoPostBack makes every change of direction post the form immediately and raise
        /// SelectedIndexChanged, which runs SetFieldEnabled_FormCall. The items are added before
        /// the handler is attached, and adding items does not raise the event.
        /// </summary>
        private DropDownList __BuildControlddlDirection()
        {
            ddlDirection = new DropDownList();
            ddlDirection.TemplateControl = this;
            ddlDirection.ApplyStyleSheetSkin(Page);
            ddlDirection.ID = "ddlDirection";
            ddlDirection.Width = Unit.Pixel(200);
            ddlDirection.AutoPostBack = true;
            __BuildControl__control51(ddlDirection.Items);
            ddlDirection.SelectedIndexChanged += SetFieldEnabled_FormCall;
            return ddlDirection;
        }

        private LiteralControl __BuildControl__control55()
        {
            // Ends the direction row and opens a new row whose indented cell holds chkPropagate.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline_tabbed\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Has no AutoPostBack, so its checked state only reaches the server with the next postback
        /// that another control triggers.
        /// </summary>
        private CheckBox __BuildControlchkPropagate()
        {
            chkPropagate = new CheckBox();
            chkPropagate.TemplateControl = this;
            chkPropagate.ApplyStyleSheetSkin(Page);
            chkPropagate.ID = "chkPropagate";
            chkPropagate.Text = "Propagate Deletions";
            return chkPropagate;
        }

        private LiteralControl __BuildControl__control56()
        {
            // Ends the propagate row and opens the row for the balloon setting.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// The trailing space in the Text is part of the label's output.
        /// </summary>
        private Label __BuildControllblBalloon()
        {
            lblBalloon = new Label();
            lblBalloon.TemplateControl = this;
            lblBalloon.ApplyStyleSheetSkin(Page);
            lblBalloon.ID = "lblBalloon";
            lblBalloon.Text = "Display balloon messages ";
            return lblBalloon;
        }

        private LiteralControl __BuildControl__control57()
        {
            // Closes the balloon caption cell and opens the right-aligned cell that holds
            // ddlBalloon.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        private ListItem __BuildControl__control59()
        {
            return new ListItem { Text = "Never", Value = "none" };
        }

        private ListItem __BuildControl__control60()
        {
            return new ListItem { Text = "On Conflicts and Errors", Value = "errors" };
        }

        private ListItem __BuildControl__control61()
        {
            return new ListItem { Text = "On Changes and Sync", Value = "changes" };
        }

        /// <summary>
        /// Three choices in order: "none" at index 0, "errors" at 1 and "changes" at 2. With
        /// nothing marked Selected, "none" is the default.
        /// </summary>
        private void __BuildControl__control58(ListItemCollection items)
        {
            items.Add(__BuildControl__control59());
            items.Add(__BuildControl__control60());
            items.Add(__BuildControl__control61());
        }

        /// <summary>
        /// Unlike ddlDirection, this dropdown has no AutoPostBack and no handler, so changing it
        /// alone sends nothing to the server.
        /// </summary>
        private DropDownList __BuildControlddlBalloon()
        {
            ddlBalloon = new DropDownList();
            ddlBalloon.TemplateControl = this;
            ddlBalloon.ApplyStyleSheetSkin(Page);
            ddlBalloon.ID = "ddlBalloon";
            ddlBalloon.Width = Unit.Pixel(200);
            __BuildControl__control58(ddlBalloon.Items);
            return ddlBalloon;
        }

        private LiteralControl __BuildControl__control62()
        {
            // Closes the first table, draws a small rule and opens the second table. Its first
            // cell spans both columns so the checkbox label can use the full width.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n\r\n                    <hr class=\"small_hr\" />\r\n\r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\" colspan=\"2\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Each check or uncheck posts back at once and raises CheckedChanged, which is handled by
        /// prev_Click.
        /// </summary>
        private CheckBox __BuildControlchkSaved()
        {
            chkSaved = new CheckBox();
            chkSaved.TemplateControl = this;
            chkSaved.ApplyStyleSheetSkin(Page);
            chkSaved.ID = "chkSaved";
            chkSaved.Text = "Save deleted/replaced files, last version only";
            chkSaved.AutoPostBack = true;
            chkSaved.CheckedChanged += prev_Click;
            return chkSaved;
        }

        private LiteralControl __BuildControl__control63()
        {
            // Ends the chkSaved row and opens an indented cell for the cleanup option that goes
            // with it.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline_tabbed\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Paired with txtSavedClean in the same row, which takes the number of days. No
        /// AutoPostBack is set, so toggling it does not post back by itself.
        /// </summary>
        private CheckBox __BuildControlchkSavedClean()
        {
            chkSavedClean = new CheckBox();
            chkSavedClean.TemplateControl = this;
            chkSavedClean.ApplyStyleSheetSkin(Page);
            chkSavedClean.ID = "chkSavedClean";
            chkSavedClean.Text = "Cleanup _saved_ folder after this many days";
            return chkSavedClean;
        }

        private LiteralControl __BuildControl__control64()
        {
            // Closes the checkbox cell and opens the right-aligned cell that holds txtSavedClean.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Starts empty and is 50 px wide. No validator is attached here, so any text, including an
        /// empty or non-numeric value, is posted back as typed.
        /// </summary>
        private TextBox __BuildControltxtSavedClean()
        {
            txtSavedClean = new TextBox();
            txtSavedClean.TemplateControl = this;
            txtSavedClean.ApplyStyleSheetSkin(Page);
            txtSavedClean.ID = "txtSavedClean";
            txtSavedClean.Width = Unit.Pixel(50);
            txtSavedClean.Text = "";
            return txtSavedClean;
        }

        private LiteralControl __BuildControl__control65()
        {
            // Ends the _saved_ cleanup row and opens a full-width row for chkHistory.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n\r\n                        <tr>\r\n                            <td colspan=\"2\" class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Posts back on every change and raises CheckedChanged, handled by past_Click. This
        /// mirrors the chkSaved and prev_Click pairing above.
        /// </summary>
        private CheckBox __BuildControlchkHistory()
        {
            chkHistory = new CheckBox();
            chkHistory.TemplateControl = this;
            chkHistory.ApplyStyleSheetSkin(Page);
            chkHistory.ID = "chkHistory";
            chkHistory.Text = "Save deleted/replaced files, multiple versions";
            chkHistory.AutoPostBack = true;
            chkHistory.CheckedChanged += past_Click;
            return chkHistory;
        }

        private LiteralControl __BuildControl__control66()
        {
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline_tabbed\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Paired with txtHistoryClean. Like chkSavedClean, it takes effect only on a postback
        /// started by another control.
        /// </summary>
        private CheckBox __BuildControlchkHistoryClean()
        {
            chkHistoryClean = new CheckBox();
            chkHistoryClean.TemplateControl = this;
            chkHistoryClean.ApplyStyleSheetSkin(Page);
            chkHistoryClean.ID = "chkHistoryClean";
            chkHistoryClean.Text = "Cleanup _history_ folder after this many days";
            return chkHistoryClean;
        }

        private LiteralControl __BuildControl__control67()
        {
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Free-text day count for cleaning the _history_ folder. It starts empty and has no
        /// validation attached here.
        /// </summary>
        private TextBox __BuildControltxtHistoryClean()
        {
            txtHistoryClean = new TextBox();
            txtHistoryClean.TemplateControl = this;
            txtHistoryClean.ApplyStyleSheetSkin(Page);
            txtHistoryClean.ID = "txtHistoryClean";
            txtHistoryClean.Width = Unit.Pixel(50);
            txtHistoryClean.Text = "";
            return txtHistoryClean;
        }

        private LiteralControl __BuildControl__control68()
        {
            // Closes the second table and opens a third table for the reconnect setting.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    <hr class=\"small_hr\" />\r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Shares SetFieldEnabled_FormCall with ddlDirection and chkThreads, so all three changes
        /// go through the same server-side path.
        /// </summary>
        private CheckBox __BuildControlchkReconnect()
        {
            chkReconnect = new CheckBox();
            chkReconnect.TemplateControl = this;
            chkReconnect.ApplyStyleSheetSkin(Page);
            chkReconnect.ID = "chkReconnect";
            chkReconnect.Text = "Total Seconds for Reconnect Attempt:";
            chkReconnect.AutoPostBack = true;
            chkReconnect.CheckedChanged += SetFieldEnabled_FormCall;
            return chkReconnect;
        }

        private LiteralControl __BuildControl__control69()
        {
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Holds the seconds value that goes with chkReconnect. It starts empty.
        /// </summary>
        private TextBox __BuildControltxtReconnect()
        {
            txtReconnect = new TextBox();
            txtReconnect.TemplateControl = this;
            txtReconnect.ApplyStyleSheetSkin(Page);
            txtReconnect.ID = "txtReconnect";
            txtReconnect.Width = Unit.Pixel(50);
            txtReconnect.Text = "";
            return txtReconnect;
        }

        private LiteralControl __BuildControl__control70()
        {
            // Closes the reconnect table and opens a fourth table for the thread setting.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    <hr class=\"small_hr\" />\r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Posts back on change and calls SetFieldEnabled_FormCall, like chkReconnect.
        /// </summary>
        private CheckBox __BuildControlchkThreads()
        {
            chkThreads = new CheckBox();
            chkThreads.TemplateControl = this;
            chkThreads.ApplyStyleSheetSkin(Page);
            chkThreads.ID = "chkThreads";
            chkThreads.Text = "Run Parallel Threads in Sync, this many:";
            chkThreads.AutoPostBack = true;
            chkThreads.CheckedChanged += SetFieldEnabled_FormCall;
            return chkThreads;
        }

        private LiteralControl __BuildControl__control71()
        {
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                            <td class=\"text_inline_right\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// Thread count entered as plain text next to chkThreads. It starts empty and has no
        /// validation attached here.
        /// </summary>
        private TextBox __BuildControltxtThreads()
        {
            txtThreads = new TextBox();
            txtThreads.TemplateControl = this;
            txtThreads.ApplyStyleSheetSkin(Page);
            txtThreads.ID = "txtThreads";
            txtThreads.Width = Unit.Pixel(50);
            txtThreads.Text = "";
            return txtThreads;
        }

        private LiteralControl __BuildControl__control72()
        {
            // Closes the threads table and opens a fifth table for the speed limit row.
            LiteralControl literal = new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    <hr class=\"small_hr\" />\r\n                    <table class=\"tableGeneral\">\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ");
            literal.TemplateControl = this;
            return literal;
        }

        /// <summary>
        /// The cell opened by __BuildControl__control72 is still open after this label, so the next
        /// piece in sequence must close it and supply the speed-limit input.
        /// </summary>
        private Label __BuildControllblSpeedLimit()
        {
            lblSpeedLimit = new Label();
            lblSpeedLimit.TemplateControl = this;
            lblSpeedLimit.ApplyStyleSheetSkin(Page);
            lblSpeedLimit.ID = "lblSpeedLimit";
            lblSpeedLimit.Text = "File Copy Speed Limit in KByte/s,";
            return lblSpeedLimit;
        }
    }
}
