/*
 * Builds the Auto tab's last option rows and the whole Scripts tab of the command-line builder as
 * a tree of controls mixed with literal HTML fragments. Each tab panel gets a header template and
 * a content template whose build methods run only when the template is instantiated into a
 * container. The content builders create conditional update panels, whose own templates then add
 * the controls. Every Create method stores the new control in its matching field before returning
 * it, so other code can reach ddlConflicts, the check boxes and the script text boxes by name. The
 * order of the Controls.Add calls is the order of the rendered markup.
 */
using System.Web.UI;
using System.Web.UI.WebControls;
using AjaxControlToolkit;

namespace ASP
{
    // The end of the Auto tab and the Scripts tab of the compiled command-line builder control,
    // the slice of its control tree that its other pieces call.
    public partial class usercontrols_command_line_builder_ascx
    {
        /// <summary>
        /// Closes the current cell and row and opens a new cell spanning three columns, so each of
        /// the last Auto options sits on its own full-width row.
        /// </summary>
        private const string AutoOptionRowBreak = "\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"text_inline\" colspan=\"3\">\r\n                                    ";

        /// <summary>
        /// Closes a row and opens a cell with the text_inline class; it is placed before each
        /// script label so the label gets its own styled row.
        /// </summary>
        private const string ScriptLabelRowBreak = "\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                ";

        /// <summary>
        /// The same row break as ScriptLabelRowBreak except that the new cell has no class; it is
        /// placed before a script text box.
        /// </summary>
        private const string ScriptInputRowBreak = "\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td>\r\n                                ";

        /// <summary>
        /// Static help markup that ends the Scripts panel: it closes the Post Sync row, adds the
        /// quick-help, prefix and variable lists, and closes the table opened at the start of
        /// BuildScriptsContent.
        /// </summary>
        private const string ScriptsHelpMarkup = "\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline\">\r\n                                <h5 class=\"scripts_title\">Quick Help ( <a class=\"scripts_title\" target=\"_blank\" href=\"http://www.galratro.com/support/manual#scripts_tab\">more help</a> )</h5>\r\n                                <td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline_padding\">\r\n                                <h5 class=\"scripts_title\">Enclose program name that contains spaces in quotes \"...\"</h5>\r\n                                <h5 class=\"scripts_title\">Prefixes</h5>\r\n                                <dl class=\"table-display\">\r\n                                    <dt>'errors: '</dt>\r\n                                    <dd>run only if errors occur</dd>\r\n                                    <dt>'nowait: '</dt>\r\n                                    <dd>do not wait for programs to finish</dd>\r\n                                    <dt>'noattach: '</dt>\r\n                                    <dd>do not attach log file to email</dd>\r\n                                </dl>\r\n                            </td>\r\n                        </tr>\r\n                        <tr>\r\n                            <td class=\"text_inline_padding\">\r\n                                <h5 class=\"scripts_title\">Variables to be used in program arguments:\r\n                                </h5>\r\n                                <dl class=\"table-display\">\r\n                                    <dt>%JOBNAME%</dt>\r\n                                    <dd>jobname</dd>\r\n                                    <dt>%RESULT%</dt>\r\n                                    <dd>result: empty or 'error message</dd>\r\n                                    <dt>%LOGPATH% </dt>\r\n                                    <dd>log file path</dd>\r\n                                    <dt>%LF% %RF%</dt>\r\n                                    <dd>left or right folder</dd>\r\n                                    <dt>%LF_ACT% %RF_ACT% </dt>\r\n                                    <dd>left or right folder resolved</dd>\r\n                                    <dt>%STAGE%</dt>\r\n                                    <dd>sync stage: Pre-Analyze Post-Analyze Post-Sync</dd>\r\n                                    <dt>%CHANGED%</dt>\r\n                                    <dd>number of Changed Items in Post-Analyze</dd>\r\n                                    <dt>%ERRORS%</dt>\r\n                                    <dd>number of Errors in Post-Analyze or Post-Sync</dd>\r\n                                    <dt>%CONFLICTS%</dt>\r\n                                    <dd>number of Conflicts in Post-Analyze or Post-Sync</dd>\r\n                                    <dt>%SYNCOK%</dt>\r\n                                    <dd>number of Synced-OK Items in Post-Sync</dd>\r\n                                </dl>\r\n                            </td>\r\n                        </tr>\r\n                    </table>\r\n                    ";

        /// <summary>
        /// Creates the conflicts drop-down at 200 pixels wide and passes its Items collection to
        /// __BuildControl__control196 before returning it. The field is reassigned on each call, so
        /// it refers to the latest list.
        /// </summary>
        private DropDownList CreateConflictsList()
        {
            ddlConflicts = new DropDownList();
            ddlConflicts.ID = "ddlConflicts";
            ddlConflicts.Width = Unit.Pixel(200);
            __BuildControl__control196(ddlConflicts.Items);
            return ddlConflicts;
        }

        /// <summary>
        /// Each Create method here sets its field first and then returns that same instance, so the
        /// field and the control in the tree are one object. Calling a method twice leaves the
        /// field pointing only at the second control.
        /// </summary>
        private CheckBox CreateConflictResolutionCheckBox()
        {
            chkConflictResolution = new CheckBox();
            chkConflictResolution.ID = "chkConflictResolution";
            chkConflictResolution.Text = "Conflic Resolution: Rename Losing File, not Delete";
            return chkConflictResolution;
        }

        private CheckBox CreateAutoClearTreeCheckBox()
        {
            chkAutoClearTree = new CheckBox();
            chkAutoClearTree.ID = "chkAutoClearTree";
            chkAutoClearTree.Text = "Auto Clear the tree after Analyze/Sync has finished";
            return chkAutoClearTree;
        }

        /// <summary>
        /// Content template for pnlAuto. It adds the fragments and option controls built elsewhere,
        /// then the three controls created in this file, separated by AutoOptionRowBreak, so that
        /// together they form one table.
        /// </summary>
        private void BuildAutoContent(Control container)
        {
            container.Controls.Add(__BuildControl__control120());
            container.Controls.Add(__BuildControllblJobType());
            container.Controls.Add(__BuildControl__control121());
            container.Controls.Add(__BuildControlddlJTID());
            container.Controls.Add(__BuildControl__control128());
            container.Controls.Add(__BuildControlpnlSchedulingRunOptions());
            container.Controls.Add(__BuildControl__control138());
            container.Controls.Add(__BuildControlpnlSchedulingGUI());
            container.Controls.Add(__BuildControl__control182());
            container.Controls.Add(__BuildControlpnlSchedulerConfig());
            container.Controls.Add(__BuildControl__control189());
            container.Controls.Add(__BuildControlchkUnattended());
            container.Controls.Add(__BuildControl__control190());
            container.Controls.Add(__BuildControlchkWaitLocks());
            container.Controls.Add(__BuildControl__control191());
            container.Controls.Add(__BuildControltxtWaitLocks());
            container.Controls.Add(__BuildControl__control192());
            container.Controls.Add(__BuildControlchkSyncPercent());
            container.Controls.Add(__BuildControl__control193());
            container.Controls.Add(__BuildControltxtSyncPercent());
            container.Controls.Add(__BuildControl__control194());
            container.Controls.Add(__BuildControllblConflicts());
            container.Controls.Add(__BuildControl__control195());
            container.Controls.Add(CreateConflictsList());
            container.Controls.Add(new LiteralControl(AutoOptionRowBreak));
            container.Controls.Add(CreateConflictResolutionCheckBox());
            container.Controls.Add(new LiteralControl(AutoOptionRowBreak));
            container.Controls.Add(CreateAutoClearTreeCheckBox());
            // Closes the last cell, the row and the table. It must stay the final addition, or any
            // later control would render after the end of the table.
            container.Controls.Add(new LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                        </table>\r\n                     \r\n                     "));
        }

        /// <summary>
        /// UpdateMode Conditional makes pnlAuto re-render on an asynchronous postback only when
        /// that postback comes from its own triggers or when Update is called on it, not on every
        /// partial postback of the page.
        /// </summary>
        private UpdatePanel CreateAutoPanel()
        {
            pnlAuto = new UpdatePanel();
            // The delegate does not run here; BuildAutoContent runs when the panel instantiates
            // its template into its content container.
            pnlAuto.ContentTemplate = new CompiledTemplateBuilder(BuildAutoContent);
            pnlAuto.ID = "pnlAuto";
            pnlAuto.Visible = true;
            pnlAuto.UpdateMode = UpdatePanelUpdateMode.Conditional;
            return pnlAuto;
        }

        /// <summary>
        /// Body of the Auto tab: the piece returned by __BuildControl__control118, then the update
        /// panel, then trailing whitespace.
        /// </summary>
        private void BuildAutoTabContent(Control container)
        {
            container.Controls.Add(__BuildControl__control118());
            container.Controls.Add(CreateAutoPanel());
            container.Controls.Add(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Creates the Auto tab. Its header comes from __BuildControl__control114 and its body from
        /// BuildAutoTabContent, and both are deferred through template builders.
        /// </summary>
        private TabPanel __BuildControltpnlAuto()
        {
            tpnlAuto = new TabPanel();
            tpnlAuto.HeaderTemplate = new CompiledTemplateBuilder(__BuildControl__control114);
            tpnlAuto.ContentTemplate = new CompiledTemplateBuilder(BuildAutoTabContent);
            tpnlAuto.ID = "tpnlAuto";
            tpnlAuto.Visible = true;
            return tpnlAuto;
        }

        /// <summary>
        /// Returns a new LiteralControl on each call because a control can belong to only one
        /// parent's Controls collection. Each of the three wrappers below needs its own instance
        /// for the place where it is added.
        /// </summary>
        private LiteralControl CreateTabSeparator()
        {
            return new LiteralControl("\r\n        ");
        }

        private LiteralControl __BuildControl__control206()
        {
            return CreateTabSeparator();
        }

        private LiteralControl __BuildControl__control207()
        {
            return CreateTabSeparator();
        }

        private LiteralControl __BuildControl__control223()
        {
            return CreateTabSeparator();
        }

        /// <summary>
        /// The tilde path is resolved relative to the application root when the image renders, and
        /// the class attribute is written straight onto the img tag.
        /// </summary>
        private Image CreateScriptsImage()
        {
            Image6 = new Image();
            Image6.ID = "Image6";
            Image6.ImageUrl = "~/images/galratro/scripts.png";
            Image6.Attributes["class"] = "left";
            return Image6;
        }

        /// <summary>
        /// Header template for the Scripts tab: wraps the icon and the word Scripts in one div.
        /// </summary>
        private void BuildScriptsTabHeader(Control container)
        {
            container.Controls.Add(new LiteralControl("\r\n                <div>\r\n                    "));
            container.Controls.Add(CreateScriptsImage());
            container.Controls.Add(new LiteralControl("\r\n                    Scripts\r\n                </div>\r\n            "));
        }

        /// <summary>
        /// Bold title shown in the first row of the scripts table.
        /// </summary>
        private Label CreateScriptLabel()
        {
            lblScript = new Label();
            lblScript.ID = "lblScript";
            lblScript.Text = "Calling Programs and Sending E-mails";
            lblScript.Font.Bold = true;
            return lblScript;
        }

        private Label CreateScriptPreAnalyzeLabel()
        {
            lblScriptPreAnalyze = new Label();
            lblScriptPreAnalyze.ID = "lblScriptPreAnalyze";
            lblScriptPreAnalyze.Text = "Pre Analyze:";
            return lblScriptPreAnalyze;
        }

        /// <summary>
        /// Input for the Pre Analyze stage. Like the two boxes below, it is 95 percent as wide as
        /// its containing cell.
        /// </summary>
        private TextBox CreateScriptPreAnalyzeTextBox()
        {
            txt = new TextBox();
            txt.ID = "txt";
            txt.Width = Unit.Percentage(95);
            return txt;
        }

        private Label CreateScriptPostAnalyzeLabel()
        {
            lblScriptPostAnalyze = new Label();
            lblScriptPostAnalyze.ID = "lblScriptPostAnalyze";
            lblScriptPostAnalyze.Text = "Post Analyze with no changes:";
            return lblScriptPostAnalyze;
        }

        /// <summary>
        /// Input that pairs with the Post Analyze label; the ID TextBox3 is the name other code
        /// must use to reach it.
        /// </summary>
        private TextBox CreateScriptPostAnalyzeTextBox()
        {
            TextBox3 = new TextBox();
            TextBox3.ID = "TextBox3";
            TextBox3.Width = Unit.Percentage(95);
            return TextBox3;
        }

        private Label CreateScriptPostSyncLabel()
        {
            lblScriptPostSync = new Label();
            lblScriptPostSync.ID = "lblScriptPostSync";
            lblScriptPostSync.Text = "Post Sync:";
            return lblScriptPostSync;
        }

        private TextBox CreateScriptPostSyncTextBox()
        {
            txtScriptPostSync = new TextBox();
            txtScriptPostSync.ID = "txtScriptPostSync";
            txtScriptPostSync.Width = Unit.Percentage(95);
            return txtScriptPostSync;
        }

        /// <summary>
        /// Builds a single-column table: a bold title row, then a label row and a text box row for
        /// each of Pre Analyze, Post Analyze and Post Sync, then the help rows. The opening literal
        /// starts the table and ScriptsHelpMarkup ends it, so those two must stay at the two ends.
        /// </summary>
        private void BuildScriptsContent(Control container)
        {
            container.Controls.Add(new LiteralControl("\r\n                    <table class=\"tableGeneral\">\r\n                        <tr class=\"text_inline_desciption\">\r\n                            <td>\r\n                                "));
            container.Controls.Add(CreateScriptLabel());
            container.Controls.Add(new LiteralControl(ScriptLabelRowBreak));
            container.Controls.Add(CreateScriptPreAnalyzeLabel());
            // Opens the Pre Analyze input row. It differs from ScriptInputRowBreak only by an
            // extra blank line, which does not change the rendered HTML layout.
            container.Controls.Add(new LiteralControl("\r\n                            </td>\r\n                        </tr>\r\n\r\n                        <tr>\r\n                            <td>\r\n                                "));
            container.Controls.Add(CreateScriptPreAnalyzeTextBox());
            container.Controls.Add(new LiteralControl(ScriptLabelRowBreak));
            container.Controls.Add(CreateScriptPostAnalyzeLabel());
            container.Controls.Add(new LiteralControl(ScriptInputRowBreak));
            container.Controls.Add(CreateScriptPostAnalyzeTextBox());
            container.Controls.Add(new LiteralControl(ScriptLabelRowBreak));
            container.Controls.Add(CreateScriptPostSyncLabel());
            container.Controls.Add(new LiteralControl(ScriptInputRowBreak));
            container.Controls.Add(CreateScriptPostSyncTextBox());
            container.Controls.Add(new LiteralControl(ScriptsHelpMarkup));
        }

        /// <summary>
        /// Unlike pnlAuto, Visible is not set here, so the panel keeps the control's default.
        /// Conditional mode limits its refreshes to its own postbacks or explicit Update calls.
        /// </summary>
        private UpdatePanel CreateScriptsPanel()
        {
            pnlScripts = new UpdatePanel();
            pnlScripts.ContentTemplate = new CompiledTemplateBuilder(BuildScriptsContent);
            pnlScripts.ID = "pnlScripts";
            pnlScripts.UpdateMode = UpdatePanelUpdateMode.Conditional;
            return pnlScripts;
        }

        /// <summary>
        /// Body of the Scripts tab: a static heading div, then the scripts update panel, then
        /// trailing whitespace.
        /// </summary>
        private void BuildScriptsTabContent(Control container)
        {
            container.Controls.Add(new LiteralControl("\r\n\r\n                <div class=\"tab_header\">\r\n                    Scripts\r\n                </div>\r\n\r\n\r\n                "));
            container.Controls.Add(CreateScriptsPanel());
            container.Controls.Add(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Creates the Scripts tab with BuildScriptsTabHeader as its header and
        /// BuildScriptsTabContent as its body. Neither method runs until the tab instantiates its
        /// templates, and only then are the script fields assigned.
        /// </summary>
        private TabPanel __BuildControltpnlScripts()
        {
            tpnlScripts = new TabPanel();
            tpnlScripts.HeaderTemplate = new CompiledTemplateBuilder(BuildScriptsTabHeader);
            tpnlScripts.ContentTemplate = new CompiledTemplateBuilder(BuildScriptsTabContent);
            tpnlScripts.ID = "tpnlScripts";
            tpnlScripts.Visible = true;
            return tpnlScripts;
        }
    }
}
