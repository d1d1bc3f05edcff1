/*
 * Turns a form of web controls into a command-line string and parses such a string back into the
 * form. A metadata table from commandLineData().getData() drives both directions: each row ties a
 * control ID (WebField) to a FieldType, a DefaultValue, a CommandLine switch, a NeedQuote flag and
 * a Section. SetDefaultValues, BuildField and SetFieldValue each walk the control tree recursively
 * and match control IDs against those rows. Capture runs btnCapture_Click, then BuildCommand, then
 * BuildField to build the text; parse runs btnParse_Click, then ParseCommand, then SetFieldValue,
 * with "1=" and "2=" suffixes sending values to the left or right folder controls. The host page
 * uses the public getters, loadJobFromJobList and saveJob to move job records in and out, and
 * SetFieldEnabled re-syncs enabled and visible state after each bulk load.
 */
using BL;
using System;
using System.Collections.Generic;
using System.Data;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Web
{
    public partial class command_line_builder : System.Web.UI.UserControl
    {
        /// <summary>
        /// Used here only for error tracing in ParseCommand and for converting a stored first-run
        /// time in loadJobFromJobList.
        /// </summary>
        private JALVIRIOCommon blC = new JALVIRIOCommon();
        /// <summary>
        /// Used only by saveJob, to read the checked items of chkGroup into one string.
        /// </summary>
        private JALVIRIOConsoleBL calraZo = new JALVIRIOConsoleBL();
        /// <summary>
        /// True only when the DebugMode app setting is exactly "1"; a missing key gives false.
        /// ParseCommand passes this flag to its trace call together with strDebugLocation.
        /// </summary>
        private bool debug = System.Configuration.ConfigurationManager.AppSettings["DebugMode"] == "1";
        private String strDebugLocation = System.Configuration.ConfigurationManager.AppSettings["DebugLocation"];

        public String errors = "<i class=\"fa fa-times fa-2x\"> No Parse Errors Detected!</i>"; //set if errors found
        public String check1 = "";
        public String check2 = "";
        public String check3 = "";
        public String checkmark = "<i class=\"fa fa-check-square-o fa-2x\"></i>";
        public String warning = "<i class=\"fa fa-exclamation-triangle fa-2x\"></i>";
        int numberErrors = 0; //0,1-warnings, 2-errors
        int timerTempStore; //converting hours to minutes to store in db -> temporarily store hours / minutes min here until both free variables are updated -> then store in this.timers -> clean up this.timerTempStore, this.timerHours, and this.timerMinutes
        /// <summary>
        /// BuildField sets these two flags as it reads the hour and minute text boxes, and appends
        /// the combined minute total only once both are true. For example, hour "2" and minute "30"
        /// accumulate 2*60 + 30 = 150.
        /// </summary>
        bool timerHours;
        bool timerMinutes;

        protected void Page_Load(object sender, EventArgs e)
        {
            if (Session["FileParserLoggedIn"] == "true")
            {
                btnCapture.Visible = false;
                txtCommand.Visible = false;
                btnParse.Visible = false;
            }

            // Defaults are loaded only on the first request, so values the user typed survive
            // postbacks; running this on every postback would overwrite them.
            if (IsPostBack == false)
            {
                //Load fields for folder builder
                SetDefaultValues(this.Controls, new commandLineData().getData());
                // As after a parsed /f, each folder's default URL is split into its file system and path.
                folderbuilderLeft.updateFSFromPath();
                folderbuilderRight.updateFSFromPath();
            }
        }

        /// <summary>
        /// Walks the control tree and gives each control whose ID matches a WebField row that row's
        /// DefaultValue, chosen by FieldType. It recurses into Panels and the two folder user
        /// controls, and it reaches into a TabContainer through each tab, its UpdatePanel and the
        /// content template.
        /// </summary>
        private void SetDefaultValues(ControlCollection Cs, DataTable tblFields)
        {
            // Clears the list of unparsed switches, so a reset form doesn't show leftovers from an
            // earlier parse.
            txtLeftover.Text = "";

            foreach (Control oControl in Cs)
            {
                // Recursion is chosen by comparing runtime type names as strings, so renaming the
                // folder user-control classes would stop their children from being reached.
                String oControlType = oControl.GetType().UnderlyingSystemType.Name;

                if (oControlType == "Panel" | oControlType == "usercontrols_folder_builder_ascx" | oControlType == "usercontrols_folder_options_ascx")
                {
                    SetDefaultValues(oControl.Controls, tblFields);
                } else if (oControlType == "TabContainer")
                {
                    foreach (Control oContainer in oControl.Controls)
                    {
                        foreach (Control oPanel in oContainer.Controls)
                        {
                            foreach (Control oUpdate in oPanel.Controls)
                            {
                                if (oUpdate.GetType().UnderlyingSystemType.Name.Contains("UpdatePanel"))
                                {
                                    foreach (Control oContent in oUpdate.Controls)
                                    {
                                        SetDefaultValues(oContent.Controls, tblFields);
                                    }
                                }
                            }
                        }
                    }
                }

                // Only the first matching row is used; controls with no row are left unchanged.
                DataRow[] dRow = tblFields.Select("WebField = '" + oControl.ID + "'");
                int dRow_Length = dRow.Length;

                if (dRow_Length > 0)
                {
                    switch (dRow[0]["FieldType"].ToString())
                    {
                        case "TextBox":
                            TextBox oTextBox = (TextBox)oControl;
                            oTextBox.Text = dRow[0]["DefaultValue"].ToString();
                            break;

                        case "Password":
                            TextBox oPassword = (TextBox)oControl;
                            // A password-mode TextBox doesn't render its Text back to the browser,
                            // so the value goes in through the Value attribute instead.
                            oPassword.Attributes.Add("Value", dRow[0]["DefaultValue"].ToString());
                            break;

                        case "CheckBox":
                            CheckBox oCheckBox = (CheckBox)oControl;
                            // Defaults store booleans as "yes"/"no"; any other text leaves the box
                            // unchecked.
                            oCheckBox.Checked = dRow[0]["DefaultValue"].ToString() == "yes";
                            break;

                        case "DropDownList":
                            DropDownList oDropDownList = (DropDownList)oControl;
                            // Setting SelectedValue to a value the list doesn't contain throws, so
                            // every default must be one of the list's values.
                            oDropDownList.SelectedValue = dRow[0]["DefaultValue"].ToString();
                            break;

                        case "GridView":
                            GridView oGridView = (GridView)oControl;
                            DataTable oTable = new DataTable();
                            oTable.Columns.Add("Filter", typeof(System.String));

                            // Grid defaults are ';'-separated, one row per piece, and empty pieces
                            // stay as blank rows: "a;;b" gives three rows. Parsed values are split
                            // on '|' instead, in SetFieldValue.
                            foreach (String oValue in dRow[0]["DefaultValue"].ToString().Split(new string[] { ";" }, StringSplitOptions.None))
                            {
                                oTable.Rows.Add(oValue);
                            }

                            oGridView.DataSource = oTable;
                            oGridView.DataBind();
                            break;

                        case "RadioButtonList":
                            RadioButtonList oRadioButtonList = (RadioButtonList)oControl;
                            oRadioButtonList.SelectedValue = dRow[0]["DefaultValue"].ToString();
                            break;
                    }
                }
            }
            // Enabled state depends on the checkbox and list values just set, so it must be
            // derived after they are all in place.
            SetFieldEnabled();
            // The first-run time defaults to the server's current time at load.
            txtFirstTime.Text = DateTime.Now.ToString();
        }

        protected void btnNav_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Derives the enabled and visible state from the current selections. "2way" forces
        /// propagate on and locks it, and turns off move mode. "ltor" and "rtol" unlock both but
        /// keep their checked values. Each clean, reconnect and threads text box is editable only
        /// while its checkbox is checked.
        /// </summary>
        private void SetFieldEnabled()
        {
            switch (ddlDirection.SelectedValue)
            {
                case "2way":
                    chkPropagate.Checked = true;
                    chkPropagate.Enabled = false;
                    chkMoveMode.Enabled = false;
                    chkMoveMode.Checked = false;
                    break;

                case "ltor":
                case "rtol":
                    chkPropagate.Enabled = true;
                    chkMoveMode.Enabled = true;
                    break;
            }
            if(chkSavedClean.Checked == false)
            {
                txtSavedClean.Enabled = false;
            } else
            {
                txtSavedClean.Enabled = true;
            }
            if (chkHistoryClean.Checked == false)
            {
                txtHistoryClean.Enabled = false;
            }
            else
            {
                txtHistoryClean.Enabled = true;
            }
            if (chkReconnect.Checked == false)
            {
                txtReconnect.Enabled = false;
            }
            else
            {
                txtReconnect.Enabled = true;
            }
            if (chkThreads.Checked == false)
            {
                txtThreads.Enabled = false;
            }
            else
            {
                txtThreads.Enabled = true;
            }

            // Both scheduling panels are hidden first, so only the one for the current job type
            // shows. Value "6" and any value not listed leave both hidden.
            pnlSchedulingRunOptions.Visible = false;
            pnlSchedulingGUI.Visible = false;

            switch (ddlJTID.SelectedValue)
            {
                case "1":
                case "2":
                case "3":
                    pnlSchedulingRunOptions.Visible = true;
                    break;
                case "4":
                case "5":
                    pnlSchedulingGUI.Visible = true;
                    break;
                case "6":
                    break;
            }

            // Detect-ACL can be changed only when copy-ACL is on, and copy-owner only when it is
            // off, so the two option groups can't both be set at once.
            chkDetectACL.Enabled = chkCopyACL.Checked;
            chkCopyOwner.Enabled = !chkCopyACL.Checked;
        }

        /// <summary>
        /// Event-handler signature wrapper, so autopostback controls can trigger the same state
        /// refresh.
        /// </summary>
        protected void SetFieldEnabled_FormCall(object sender, EventArgs e)
        {
            this.SetFieldEnabled();
        }

        /// <summary>
        /// Rebuilds the filter list from the grid's rendered rows, reading only the first cell of
        /// each row. Cell text is HTML-encoded and an empty cell renders "&amp;nbsp;", so that
        /// marker is stripped before decoding and a blank row comes back as "".
        /// </summary>
        private DataTable LoadFilter(GridView grd)
        {
            DataTable oReturn = new DataTable();
            oReturn.Columns.Add("Filter", typeof(System.String));

            foreach (GridViewRow oRow in grd.Rows)
            {
                oReturn.Rows.Add(System.Web.HttpUtility.HtmlDecode(oRow.Cells[0].Text.Replace("&nbsp;", "")));
            }

            return oReturn;
        }

        protected void btnFilterAdd_Click(object sender, EventArgs e)
        {
            // The entry box is cleared after each add, whether or not the filter was accepted.
            this.addFilter(txtEnterFilter.Text, sender);
            txtEnterFilter.Text = "";
        }

        /// <summary>
        /// Finds the target grid from the button's ID by dropping three characters at the start and
        /// three at the end. For example, "btnIncludeAdd" (13 characters) gives Substring(3, 7) =
        /// "Include", so the grid is "grdInclude". Only controls two levels down inside pnlFilters
        /// are searched.
        /// </summary>
        private void addFilter(String newFilter, object sender)
        {
            // Empty input leaves the grid unchanged.
            if (string.IsNullOrEmpty(newFilter))
            {
                return;
            }

            DataTable oTable = new DataTable();
            Button oButton = (Button)sender;

            foreach (Control oPanel in pnlFilters.Controls)
            {
                foreach (Control oControl in oPanel.Controls)
                {
                    if (oControl is GridView && oControl.ID == "grd" + oButton.ID.Substring(3, oButton.ID.Length - 6))
                    {
                        GridView oGridView = (GridView)oControl;
                        oTable = LoadFilter(oGridView);

                        // Single quotes are doubled for the DataTable filter expression, and the
                        // filter is added only when no row with the same text exists.
                        if (oTable.Select("Filter = '" + newFilter.Replace("'", "''") + "'").Length == 0)
                        {
                            oTable.Rows.Add(newFilter);
                        }

                        oGridView.DataSource = oTable;
                        oGridView.DataBind();
                    }
                }
            }
        }

        /// <summary>
        /// Wired to grid selection: the selected row's index is used to delete the same position in
        /// the table rebuilt from the grid.
        /// </summary>
        protected void RemoveFilter(object sender, EventArgs e)
        {
            DataTable oTable = new DataTable();
            GridView oGridView = (GridView)sender;

            oTable = LoadFilter(oGridView);
            // These rows are newly added, so Delete removes them from the table outright, and the
            // rebind shows the list without that entry.
            oTable.Rows[oGridView.SelectedRow.RowIndex].Delete();

            oGridView.DataSource = oTable;
            oGridView.DataBind();
        }

        /// <summary>
        /// For one metadata row, finds the control whose ID equals WebField and appends " " +
        /// CommandLine + strFollow + an optional quote + value + an optional quote to strCommand.
        /// strFollow is "1=" or "2=" for the left or right folder and "" for general options. For
        /// example, CommandLine "/f", strFollow "1=", NeedQuote "True" and text C:\data give:
        /// /f1="C:\data".
        /// </summary>
        private void BuildField(ControlCollection Cs, DataRow dRow, String strFollow, ref String strCommand)
        {
            Boolean boolFound = false;

            foreach (Control oControl in Cs)
            {
                String oControlType = oControl.GetType().UnderlyingSystemType.Name;

                // Descent into tab content always passes "" as strFollow, whatever the caller
                // passed.
                if (oControlType == "TabContainer")
                {
                    foreach (Control oContainer in oControl.Controls)
                    {
                        foreach (Control oPanel in oContainer.Controls)
                        {
                            foreach (Control oUpdate in oPanel.Controls)
                            {
                                if (oUpdate.GetType().UnderlyingSystemType.Name.Contains("UpdatePanel"))
                                {
                                    foreach (Control oContent in oUpdate.Controls)
                                    {
                                        this.BuildField(oContent.Controls, dRow, "", ref strCommand);
                                    }
                                }
                            }
                        }
                    }
                }

                // boolFound is set only by a match at this level; a match found inside a nested
                // call doesn't end this loop.
                if (boolFound)
                {
                    break;
                }
                else
                {
                    switch (oControlType)
                    {
                        case "Panel":
                            this.BuildField(oControl.Controls, dRow, strFollow, ref strCommand);
                            break;
                    }

                    if (oControl.ID == dRow["WebField"].ToString())
                    {
                        switch (dRow["FieldType"].ToString())
                        {
                            case "TextBox":
                                TextBox oTextBox = (TextBox)oControl;
                                // An empty text box adds nothing, so its switch is left out of the
                                // command.
                                if (oTextBox.Text.Length != 0)
                                {
                                    //AdvancedTimer
                                    if (oTextBox.ID == "txtPeriodicallyHour" || oTextBox.ID == "txtPeriodicallyMinute")
                                    {
                                        if (oTextBox.ID.Equals("txtPeriodicallyHour"))
                                        {
                                            // Hours are converted to minutes: "3" adds 180.
                                            // Convert.ToInt32 throws on non-numeric text.
                                            timerTempStore = timerTempStore + ((Convert.ToInt32(oTextBox.Text)) * 60);
                                            timerHours = true;
                                        }
                                        if (oTextBox.ID.Equals("txtPeriodicallyMinute"))
                                        {
                                            timerTempStore = timerTempStore + (Convert.ToInt32(oTextBox.Text));
                                            timerMinutes = true;
                                        }
                                        if (timerHours && timerMinutes) //both time fields complete (A time in minutes has been captured and is ready to be added to the query string)
                                        {
                                            strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + timerTempStore + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                        }
                                    }//End AdvanceTimer
                                    else if (oTextBox.ID.Equals("txtFileSystem"))
                                    {
                                        // The value is the text of the label at position 9 of the
                                        // same control collection, followed by the text box's
                                        // text.
                                        Label x = (Label)Cs[9];
                                        strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + x.Text
                                            + oTextBox.Text + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                    }//End File Sytem   
                                    else
                                    {
                                        strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + oTextBox.Text + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                    }
                                }
                                break;

                            case "Password":
                                TextBox oPassword = (TextBox)oControl;
                                // Unlike plain text boxes, a password is emitted even when empty.
                                strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + oPassword.Text + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                break;

                            case "CheckBox":
                                CheckBox oCheckBox = (CheckBox)oControl;
                                // Checkboxes are always emitted, as "yes" or "no".
                                strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + (oCheckBox.Checked == false ? "no" : "yes") + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                break;

                            case "DropDownList":
                                DropDownList oDropDownList = (DropDownList)oControl;
                                strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + oDropDownList.SelectedValue + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                break;

                            case "GridView":
                                GridView oGridView = (GridView)oControl;
                                String strFilters = "";
                                DataTable oTable = LoadFilter(oGridView);

                                // Blank rows are skipped, the rest are joined with '|' and the
                                // trailing pipe is then removed: "*.tmp", "", "*.bak" gives
                                // "*.tmp|*.bak".
                                foreach (DataRow oRow in oTable.Rows)
                                {
                                    if (oRow["Filter"].ToString() != "")
                                    {
                                        strFilters = strFilters + oRow["Filter"].ToString() + "|";
                                    }
                                }

                                if (strFilters.Length > 0)
                                {
                                    strFilters = strFilters.Substring(0, strFilters.Length - 1);
                                }

                                // Only joined lists longer than one character are emitted, so a
                                // lone one-character filter is left out.
                                if (strFilters.Length > 1)
                                {
                                    strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + strFilters + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                }
                                break;

                            case "RadioButtonList":
                                RadioButtonList oRadioButtonList = (RadioButtonList)oControl;
                                strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "") + oRadioButtonList.SelectedValue + (dRow["NeedQuote"].ToString() == "True" ? "\"" : "");
                                break;
                        }

                        // Marks the match, so the next pass through the loop stops at this level.
                        boolFound = true;
                    }
                }
            }
        }

        /// <summary>
        /// Appends the quoted job name and the action, then the switches in a fixed order: left
        /// folder system, left options, right folder system, right options, general options. Within
        /// each section, switches follow the order of the table rows. For example, " job" becomes "
        /// job \"Backup\" /sync ..." before the field switches.
        /// </summary>
        private void BuildCommand(ref String strCommand)
        {
            DataTable oTable = new commandLineData().getData();

            strCommand = strCommand + " \"" + txtJobName.Text + "\" " + ddlAction.SelectedValue;

            foreach (DataRow oRow in oTable.Select("Section = 'FileSystem' AND CommandLine <> ''"))
            {
                // Folder rows carry a CommandLine without "=", so the "1=" or "2=" suffix supplies
                // both the side and the separator.
                this.BuildField(folderbuilderLeft.Controls, oRow, "1=", ref strCommand);
            }

            foreach (DataRow oRow in oTable.Select("Section = 'FileOptions' AND CommandLine <> ''"))
            {
                this.BuildField(folderoptionsLeft.Controls, oRow, "1=", ref strCommand);
            }

            foreach (DataRow oRow in oTable.Select("Section = 'FileSystem' AND CommandLine <> ''"))
            {
                this.BuildField(folderbuilderRight.Controls, oRow, "2=", ref strCommand);
            }

            foreach (DataRow oRow in oTable.Select("Section = 'FileOptions' AND CommandLine <> ''"))
            {
                this.BuildField(folderoptionsRight.Controls, oRow, "2=", ref strCommand);
            }

            foreach (DataRow oRow in oTable.Select("Section = 'Options' AND CommandLine <> ''"))
            {
                // General option rows get no suffix, so their CommandLine value must already
                // include its "="; ParseCommand relies on the same shape when it looks them up.
                this.BuildField(this.Controls, oRow, "", ref strCommand);
            }
        }

        protected void btnCapture_Click(object sender, EventArgs e)
        {
            pnlLeftover.Visible = false;

            String strCommand = "";

            // Job types "1" to "3" use the " job-tmp" prefix and "4" or "5" use " job". Any other
            // value skips BuildCommand, so the command box is set to an empty string.
            if (ddlJTID.SelectedValue == "1" | ddlJTID.SelectedValue == "2" | ddlJTID.SelectedValue == "3")
            {
                strCommand = " job-tmp";
                BuildCommand(ref strCommand);
            }
            else if (ddlJTID.SelectedValue == "4" | ddlJTID.SelectedValue == "5")
            {
                strCommand = " job";
                BuildCommand(ref strCommand);
            }

            txtCommand.Text = strCommand;
            pnlCommandText.Visible = true;
        }

        /// <summary>
        /// Reverse of BuildField: sets the first control at this level whose ID matches the row,
        /// from strValue, and stops. boolFound is passed by reference, so a match inside nested
        /// calls reaches ParseCommand, which uses it to decide what counts as a leftover.
        /// </summary>
        private void SetFieldValue(ControlCollection Cs, DataRow dRow, String strValue, ref Boolean boolFound)
        {
            foreach (Control oControl in Cs)
            {
                String oControlType = oControl.GetType().UnderlyingSystemType.Name;

                switch (oControlType)
                {
                    case "Panel":
                        SetFieldValue(oControl.Controls, dRow, strValue, ref boolFound);
                        break;

                    case "TabContainer":
                        foreach (Control oContainer in oControl.Controls)
                        {
                            foreach (Control oPanel in oContainer.Controls)
                            {
                                foreach (Control oUpdate in oPanel.Controls)
                                {
                                    if (oUpdate.GetType().UnderlyingSystemType.Name.Contains("UpdatePanel"))
                                    {
                                        foreach (Control oContent in oUpdate.Controls)
                                        {
                                            SetFieldValue(oContent.Controls, dRow, strValue, ref boolFound);
                                        }
                                    }
                                }
                            }
                        }
                        break;
                }

                if (oControl.ID == dRow["WebField"].ToString())
                {
                    switch (dRow["FieldType"].ToString())
                    {
                        case "TextBox":
                            TextBox oTextBox = (TextBox)oControl;
                            if(oTextBox.ID == "txtPeriodicallyHour" || oTextBox.ID == "txtPeriodicallyMinute")
                            {
                                // The stored value is a minute total that is split back into hours
                                // and minutes. For example, 150 gives TotalHours 2.5, truncated to
                                // 2, and Minutes 30. Non-numeric text throws, and ParseCommand
                                // catches it.
                                TimeSpan time = TimeSpan.FromMinutes(Convert.ToDouble(strValue));
                                if (oTextBox.ID.Equals("txtPeriodicallyHour"))
                                {
                                    oTextBox.Text = "" + (int)time.TotalHours;
                                }
                                if (oTextBox.ID.Equals("txtPeriodicallyMinute"))
                                {
                                    oTextBox.Text = "" + time.Minutes;
                                }
                            } else
                            {
                                oTextBox.Text = strValue;
                            }
                            boolFound = true;
                            break;

                        case "Password":
                            TextBox oPassword = (TextBox)oControl;
                            oPassword.Attributes.Add("Value", strValue);
                            boolFound = true;
                            break;

                        case "CheckBox":
                            CheckBox oCheckBox = (CheckBox)oControl;
                            oCheckBox.Checked = strValue == "yes";
                            boolFound = true;
                            break;

                        case "DropDownList":
                            DropDownList oDropDownList = (DropDownList)oControl;
                            oDropDownList.SelectedValue = strValue;
                            boolFound = true;
                            break;

                        case "GridView":
                            GridView oGridView = (GridView)oControl;
                            DataTable oTable = new DataTable();
                            oTable.Columns.Add("Filter", typeof(System.String));

                            // Split on '|' to mirror the join in BuildField; an empty value yields
                            // one blank row.
                            foreach (String oValue in strValue.Split(new string[] { "|" }, StringSplitOptions.None))
                            {
                                oTable.Rows.Add(oValue);
                            }

                            oGridView.DataSource = oTable;
                            oGridView.DataBind();
                            boolFound = true;
                            break;

                        case "RadioButtonList":
                            RadioButtonList oRadioButtonList = (RadioButtonList)oControl;
                            oRadioButtonList.SelectedValue = strValue;
                            boolFound = true;
                            break;
                    }
                    break;
                }
            }
        }

        /// <summary>
        /// Resets every field to its default first, so switches absent from the string fall back to
        /// defaults. The string is then split on " /", and each piece gets its "/" back before it
        /// is matched.
        /// </summary>
        private void ParseCommand(String strCommand)
        {
            try
            {
                DataTable oTable = new commandLineData().getData();

                this.SetDefaultValues(this.Controls, oTable);

                int intPos;
                String strValue;
                String[] pArgs = strCommand.Split(new string[] { " /" }, StringSplitOptions.None);

                pnlLeftover.Visible = false;
                txtLeftover.Text = "";

                foreach (String tempArgs in pArgs)
                {
                    bool boolFound = false;
                    string pArg = "/" + tempArgs;


                    // A piece with no "=" after its first character is either the job-name piece
                    // or an action. For " job \"Backup\"", the first quote is at index 6 of "/ job
                    // \"Backup\"", so the text after it with quotes removed gives "Backup".
                    if (pArg.IndexOf("=") < 1)
                    {
                        intPos = pArg.IndexOf("\"");
                        strValue = pArg.Trim();

                        if (intPos > 0)
                        {
                            strValue.Trim();
                            strValue = strValue.Substring(intPos + 1);
                            strValue = strValue.Replace("\"", "");
                            txtJobName.Text = strValue;
                            boolFound = true;
                        }
                        else if (strValue == "/sync" || strValue == "/analyze")
                        {
                            // The action list's values include the leading slash, such as "/sync".
                            ddlAction.SelectedValue = strValue;
                            boolFound = true;
                        }
                    }
                    else
                    {
                        intPos = pArg.IndexOf("=") + 1;
                        // pArg has one more character than tempArgs, so this substring starts
                        // right after the "=": "f1=C:\x" gives "C:\x".
                        strValue = tempArgs.Substring((intPos - 1));

                        // & binds tighter than |, so this means intPos == 0 or ("1=" lies before
                        // the "=" and after index 1). For "/f1=C:\x", "1=" is at 2 and intPos is
                        // 4, so it matches, and pArg is cut to "/f" for the lookup.
                        if (intPos == 0 | pArg.IndexOf("1=") < intPos & pArg.IndexOf("1=") > 1)
                        {
                            intPos = pArg.IndexOf("1=");
                            strValue = tempArgs.Substring(intPos + 1);
                            pArg = pArg.Substring(0, intPos);

                            foreach (DataRow oRow in oTable.Select("CommandLine = '" + pArg + "'"))
                            {
                                // Each row is offered to both left-side controls. Quotes are
                                // stripped and the value is trimmed before it is set.
                                this.SetFieldValue(folderbuilderLeft.Controls, oRow, strValue.Replace("\"", "").Trim(), ref boolFound);
                                this.SetFieldValue(folderoptionsLeft.Controls, oRow, strValue.Replace("\"", "").Trim(), ref boolFound);
                            }

                            if (pArg.Equals("/f"))
                            {
                                // A parsed folder path must be split again into its file system
                                // and path parts, as on first load.
                                folderbuilderLeft.updateFSFromPath();
                            }
                        }
                        else if (intPos == 0 | pArg.IndexOf("2=") < intPos & pArg.IndexOf("2=") > 1)
                        {
                            intPos = pArg.IndexOf("2=");
                            strValue = tempArgs.Substring(intPos + 1);
                            pArg = pArg.Substring(0, intPos);

                            foreach (DataRow oRow in oTable.Select("CommandLine = '" + pArg + "'"))
                            {
                                this.SetFieldValue(folderbuilderRight.Controls, oRow, strValue.Replace("\"", "").Trim(), ref boolFound);
                                this.SetFieldValue(folderoptionsRight.Controls, oRow, strValue.Replace("\"", "").Trim(), ref boolFound);
                            }

                            if (pArg.Equals("/f"))
                            {
                                folderbuilderRight.updateFSFromPath();
                            }
                        }
                        else
                        {
                            // Keeps the "=" in the switch name: "/name=value" is looked up as
                            // "/name=", matching how option rows are written.
                            pArg = pArg.Substring(0, intPos);

                            foreach (DataRow oRow in oTable.Select("CommandLine = '" + pArg + "'"))
                            {
                                this.SetFieldValue(this.Controls, oRow, strValue.Replace("\"", "").Trim(), ref boolFound);
                            }
                        }
                    }

                    // Pieces nothing claimed are listed one per line in the leftover box, which is
                    // made visible; a lone "/" or an empty piece is ignored.
                    if (!boolFound && !tempArgs.Equals("/") && tempArgs.Length > 0)
                    {
                        pnlLeftover.Visible = true;
                        txtLeftover.Text = txtLeftover.Text + "/" + tempArgs + Environment.NewLine;
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception, such as a list value that isn't present or non-numeric minutes,
                // stops parsing at that piece; fields already set keep their values.
                blC.trace("command-line-builder - ParseCommand: ERROR: " + ex.Message, this.debug, strDebugLocation);
            }
        }

        protected void btnParse_Click(object sender, EventArgs e)
        {
            // Parses whatever text is in the command box at that moment.
            this.ParseCommand(txtCommand.Text);
        }

        public void chkSyncPercent_Click(object sender, EventArgs e)
        {
            // Turning the option off resets the percentage to 100 and locks the box.
            if (chkSyncPercent.Checked == false)
            {
                txtSyncPercent.Text = "100";
                txtSyncPercent.Enabled = false;
            }
            else
            {
                txtSyncPercent.Enabled = true;
            }
        }

        protected void prev_Click(object sender, EventArgs e)
        {
            // Clears the history options and makes only the saved-clean box editable; past_Click
            // does the reverse.
            chkHistory.Checked = false;
            chkHistoryClean.Checked = false;
            txtHistoryClean.Enabled = false;

            txtSavedClean.Enabled = true;
        }

        protected void past_Click(object sender, EventArgs e)
        {
            chkSaved.Checked = false;
            chkSavedClean.Checked = false;
            txtSavedClean.Enabled = false;

            txtHistoryClean.Enabled = true;
        }

        public String getCommand()
        {
            // The getters return the raw control text with no validation.
            return txtCommand.Text;
        }
        public String getJobName()
        {
            return txtJobName.Text;
        }
        public String getJTID()
        {
            return ddlJTID.SelectedValue;
        }
        public String getFirstTime()
        {
            return txtFirstTime.Text;
        }
        public String getNumRuns()
        {
            return txtNumRuns.Text;
        }
        public String getNumRetry()
        {
            return txtNumRetry.Text;
        }
        public String getFrequency()
        {
            return txtFrequency.Text;
        }
        public void loadJobFromJobList(String JTID, String firstTime, String freq, String NumRuns, String NumRetry, String name)
        {
            // Sets job type "5" before SetFieldEnabled, so the scheduling panel for that type
            // shows, then fills the schedule fields and the name.
            ddlJTID.SelectedValue = "5";
            SetFieldEnabled();
            txtFirstTime.Text = firstTime;
            txtFrequency.Text = freq;
            txtNumRuns.Text = NumRuns;
            txtNumRetry.Text = NumRetry;
            txtJobName.Text = name;
        }

        public void loadJobFromJobList(DataRow jobData, DataSet groups)
        {
            // A null row leaves the form unchanged.
            if (jobData != null)
            {
                txtJobName.Text = jobData["JobName"].ToString();
                txtDescription.Text = jobData["Description"].ToString();
                txtCommand.Text = jobData["Command"].ToString();
                // Parsing resets every field to defaults, including the first-run time, so the
                // stored command must be parsed before the scheduling fields below are filled.
                btnParse_Click(null, null);

                //Bug Fix for CommandLine FirstTime. When user changes an existing job into a scheduled job there is an issue with 
                // the system's timezone not matching the selected timezone. Prior to this, the system's timezone is adjusted to the selected timezone on parse.
                //For First run scheduled jobs, the FirstTime should be adjusted to the place it was stored.
                if(jobData["JTID"].ToString().Equals("1"))
                {
                    ddlJTID.SelectedIndex = 0;
                    // The stored first-run time is converted by the helper for the company ID in
                    // Session["CID"]; Convert.ToInt32 of a missing session value gives 0.
                    txtFirstTime.Text = blC.displayUserTimeZone(jobData["FirstTime"].ToString(), Convert.ToInt32(Session["CID"])).ToString();
                    txtFrequency.Text = jobData["Freq"].ToString();
                    txtNumRuns.Text = jobData["NumRuns"].ToString();
                    txtNumRetry.Text = jobData["NumRetry"].ToString();
                }

                // The job type is taken from the stored row and then applied to panel visibility.
                ddlJTID.SelectedValue = jobData["JTID"].ToString();
                SetFieldEnabled();
                //get groups list and check as selected
                chkGroup.DataSource = groups;
                chkGroup.DataTextField = "TextField";
                chkGroup.DataValueField = "ValueField";
                chkGroup.DataBind();
                int i = 0;
                // Checked state is matched by position, so the list items must come in the same
                // order as the rows of the DataSet's first table.
                foreach (DataRow dr in groups.Tables[0].Rows)
                {
                    if (dr["Selected"].ToString().Equals("True"))
                    {
                        chkGroup.Items[i].Selected = true;
                    }
                    i++;
                }
            }
        }

        //called in default.aspx to load file parser
        public void setCommandAndParse(String cmd)
        {
            // The command is parsed first and the job type is set afterwards, so the parse's
            // defaults can't override the fifth entry chosen here.
            txtCommand.Text = cmd;
            btnParse_Click(null, null);
            ddlJTID.SelectedIndex = 4; //currently deafults to sync
            SetFieldEnabled();
        }

        protected void btnConfigScheduler_Click(object sender, EventArgs e)
        {
            // Only reveals the scheduler configuration panel; nothing else changes.
            pnlSchedulerConfig.Visible = true;
        }

        public void generateCommand()
        {
            // The capture handler doesn't read its arguments, so null is passed.
            btnCapture_Click(null, null);
        }

        public Dictionary<String, String> saveJob()
        {
            Dictionary<String, String> myValues = new Dictionary<string, string>();
            myValues.Add("JobName", txtJobName.Text);
            myValues.Add("Description", txtDescription.Text);
            // JTID is derived from the list position (index 0 becomes "1"), not from
            // SelectedValue.
            myValues.Add("JTID", (ddlJTID.SelectedIndex + 1) + "");
            // The command is rebuilt from the current fields before it is stored, so a stale
            // command-box text is never saved.
            this.generateCommand();
            myValues.Add("Command", txtCommand.Text);
            // Only the first job type keeps schedule values; other types store empty strings, so
            // the dictionary always has the same keys.
            if (ddlJTID.SelectedIndex == 0)
            {
                //Scheduled run once
                myValues.Add("FirstTime", txtFirstTime.Text);
                myValues.Add("Freq", txtFrequency.Text);
                myValues.Add("NumRuns", txtNumRuns.Text);
                myValues.Add("NumRetry", txtNumRetry.Text);
            } else
            {
                myValues.Add("FirstTime", "");
                myValues.Add("Freq", "");
                myValues.Add("NumRuns", "");
                myValues.Add("NumRetry", "");
            }
            // Group IDs are read from the checkbox list by the console helper for storage with the
            // job.
            String selGroups = calraZo.getSelectedValues(chkGroup, false);
            if(selGroups.Length == 0)
            {
                selGroups = "";
            }
            myValues.Add("SelectedGroups", selGroups);
            return myValues;
        }
    }
}
