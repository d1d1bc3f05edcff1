/*
 * Turns an uploaded job ticket into a command line in two postbacks. btnUpload_Click reads the
 * file, splits it with ReadJobs, lists one item per job in ddlJob and keeps the raw text in
 * ViewState. ddlJob_SelectedIndexChanged parses that text again and hands the chosen job to
 * BuildCommand, which looks each key up in commandLineData's field and conversion tables.
 * ShowErrors then chooses the open accordion section, jumping to the error list whenever any
 * message was collected.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Web.galratro
{
    /// <summary>
    /// The TIX parser (~/UserControls/tix-parser.ascx): step 1 uploads a job ticket file, step 2
    /// picks one of its jobs, step 3 shows the command line that the job parses to, and the last
    /// section lists what could not be parsed. A ticket is plain text: each job starts with a
    /// [Job] line and holds key=value lines, the keys being commandLineData's tixField column;
    /// a folder key ends with 1 (left) or 2 (right), like its switch on the command line.
    /// </summary>
    public partial class tix_parser : UserControl
    {
        /// <summary>
        /// Holds the index of the open accordion section as a string: "0" upload, "1" job choice,
        /// "2" command, "3" errors.
        /// </summary>
        protected HiddenField hidAccordionIndex;
        protected FileUpload Uploader;
        protected Button btnUpload;
        protected DropDownList ddlJob;
        protected TextBox txtCommand;
        protected TextBox txtErrors;

        /// <summary>
        /// These strings start at their defaults on each request, and the handlers overwrite them.
        /// </summary>
        public String errors = "<i class=\"fa fa-times fa-2x\"> No Parse Errors Detected!</i>";
        public String check1 = "";
        public String check2 = "";
        public String check3 = "";
        public String checkmark = "<i class=\"fa fa-check-square-o fa-2x\"></i>";
        public String warning = "<i class=\"fa fa-exclamation-triangle fa-2x\"></i>";

        protected void btnUpload_Click(object sender, EventArgs e)
        {
            // The list is reset before checking the upload, so a failed upload never leaves jobs
            // from an earlier ticket selectable.
            ddlJob.Items.Clear();
            ddlJob.Items.Add(new ListItem("Select a job", "default"));
            txtCommand.Text = "";
            txtErrors.Text = "";

            if (!Uploader.HasFile)
            {
                ShowErrors(new List<String> { "Choose a TIX file to upload." }, 0);
                return;
            }

            String strTicket = new StreamReader(Uploader.PostedFile.InputStream).ReadToEnd();
            List<Dictionary<String, String>> jobs = ReadJobs(strTicket);
            if (jobs.Count == 0)
            {
                ShowErrors(new List<String> { "'" + Uploader.FileName + "' holds no [Job]." }, 0);
                return;
            }

            // Only the text is kept, not the parsed jobs; the selection handler parses it again
            // and relies on getting the same job order.
            ViewState["Ticket"] = strTicket;
            for (int i = 0; i < jobs.Count; i++)
            {
                String strName;
                // Each item's value is the job's position in the ticket, which the selection
                // handler uses as an index. A job without a Name key is shown as "Job 1", "Job 2"
                // and so on.
                ddlJob.Items.Add(new ListItem(jobs[i].TryGetValue("Name", out strName) ? strName : "Job " + (i + 1), i.ToString()));
            }
            check1 = checkmark;
            hidAccordionIndex.Value = "1";
        }

        protected void ddlJob_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtCommand.Text = "";
            txtErrors.Text = "";
            if (ViewState["Ticket"] == null || ddlJob.SelectedValue == "default")
            {
                // If no ticket is held yet, the user is sent back to upload; otherwise the job
                // choice stays open.
                hidAccordionIndex.Value = ViewState["Ticket"] == null ? "0" : "1";
                return;
            }

            check1 = checkmark;
            check2 = checkmark;
            List<String> lstErrors = new List<String>();
            // The selected value is the index that btnUpload_Click stored.
            Dictionary<String, String> job = ReadJobs(ViewState["Ticket"].ToString())[Convert.ToInt32(ddlJob.SelectedValue)];
            txtCommand.Text = BuildCommand(job, lstErrors);
            check3 = checkmark;
            ShowErrors(lstErrors, 2);
        }

        public String getCommand()
        {
            return txtCommand.Text;
        }

        private void ShowErrors(List<String> lstErrors, int step)
        {
            // With no messages the given step opens; any message forces section "3". Step 0
            // callers always pass one message.
            hidAccordionIndex.Value = lstErrors.Count == 0 ? step.ToString() : "3";
            if (lstErrors.Count > 0)
            {
                errors = warning + " " + lstErrors.Count + " Parse Error(s) Detected";
                txtErrors.Text = String.Join(Environment.NewLine, lstErrors.ToArray());
            }
        }

        /// <summary>The jobs of a ticket, each as its keys and values in file order.</summary>
        public static List<Dictionary<String, String>> ReadJobs(String strTicket)
        {
            List<Dictionary<String, String>> jobs = new List<Dictionary<String, String>>();
            // Lines are split on '\n' only. Trim removes any '\r' left by Windows line endings.
            foreach (String strRaw in strTicket.Split('\n'))
            {
                String strLine = strRaw.Trim();
                // Lines before the first [Job] are ignored. Keys are stored with their original
                // case.
                if (strLine.Equals("[Job]", StringComparison.OrdinalIgnoreCase))
                {
                    jobs.Add(new Dictionary<String, String>());
                }
                else if (jobs.Count > 0 && strLine.IndexOf('=') > 0 && !strLine.StartsWith(";"))
                {
                    int intPos = strLine.IndexOf('=');
                    // A repeated key in one job keeps its last value. Only the first '=' splits,
                    // so a value may itself contain '='.
                    jobs[jobs.Count - 1][strLine.Substring(0, intPos).Trim()] = strLine.Substring(intPos + 1).Trim();
                }
            }
            return jobs;
        }

        /// <summary>
        /// The command line of one job, in the form the command-line builder writes and parses:
        /// ' job "name" /sync', then each key's switch with its value. A key that no field has, or
        /// a value that the conversion table doesn't hold, goes to lstErrors.
        /// </summary>
        public static String BuildCommand(Dictionary<String, String> job, List<String> lstErrors)
        {
            commandLineData oData = new commandLineData();
            DataTable tblFields = oData.getData();
            DataTable tblTix = oData.getTix();
            String strName;
            String strCommand = " job \"" + (job.TryGetValue("Name", out strName) ? strName : "New Job") + "\" /sync";
            int intTimer = 0;
            bool boolTimer = false;

            foreach (KeyValuePair<String, String> oPair in job)
            {
                if (oPair.Key == "Name") continue;

                String strKey = oPair.Key;
                String strFollow = "";
                // A folder key such as "Url1" ends in its side digit. Options keys are tried
                // first, so an Options key that happens to end in 1 or 2 is still matched whole.
                String strSide = strKey.Substring(strKey.Length - 1);
                DataRow[] dRows = tblFields.Select("tixField = '" + strKey.Replace("'", "''") + "' AND Section = 'Options'");
                // For "Url1" the digit is removed, giving "Url", and strFollow becomes "1=". That
                // matches txtFileSystem, so the output is /f1="…", quoted because NeedQuote is
                // true.
                if (dRows.Length == 0 && (strSide == "1" || strSide == "2"))
                {
                    strKey = strKey.Substring(0, strKey.Length - 1);
                    strFollow = strSide + "=";
                    dRows = tblFields.Select("tixField = '" + strKey.Replace("'", "''") + "' AND Section IN ('FileSystem', 'FileOptions')");
                }
                // Rows without a switch, such as LimitChanges, count as unknown. When several rows
                // match, the first added is used.
                if (dRows.Length == 0 || dRows[0]["CommandLine"].ToString() == "")
                {
                    lstErrors.Add("Unknown key: " + oPair.Key);
                    continue;
                }

                DataRow dRow = dRows[0];
                String strValue = oPair.Value;
                DataRow[] dOptions = tblTix.Select("tixCommand = '" + strKey + "'");
                if (dOptions.Length > 0)
                {
                    // Ticket codes are compared as strings. For example, Direction "1" becomes
                    // "ltor", and a code missing from the table, such as OnLogoutAction "0", is
                    // reported.
                    DataRow dOption = Array.Find(dOptions, r => r["tixOption"].ToString() == strValue);
                    if (dOption == null)
                    {
                        lstErrors.Add("Unknown value for " + oPair.Key + ": " + strValue);
                        continue;
                    }
                    strValue = dOption["cmdOption"].ToString();
                }
                else if (dRow["FieldType"].ToString() == "CheckBox")
                {
                    // "1", "yes" and "true" (any case) give "yes"; any other value, including an
                    // empty one, gives "no".
                    strValue = (strValue == "1" || strValue.ToLower() == "yes" || strValue.ToLower() == "true") ? "yes" : "no";
                }

                if (dRow["CommandLine"].ToString() == "/timer-period=")
                {
                    int intValue;
                    if (!int.TryParse(strValue, out intValue))
                    {
                        lstErrors.Add("Not a number for " + oPair.Key + ": " + strValue);
                        continue;
                    }
                    // The hours and minutes rows share one switch, so they are summed into
                    // minutes. For example, hours 1 and minutes 30 give /timer-period=90, added
                    // once after the loop.
                    intTimer += strKey == "TimerIntervalHours" ? intValue * 60 : intValue;
                    boolTimer = true;
                    continue;
                }

                // NeedQuote is DBNull on short rows, and its ToString is "", so those values go
                // unquoted.
                String strQuote = dRow["NeedQuote"].ToString() == "True" ? "\"" : "";
                strCommand = strCommand + " " + dRow["CommandLine"].ToString() + strFollow + strQuote + strValue + strQuote;
            }

            if (boolTimer)
            {
                strCommand = strCommand + " /timer-period=" + intTimer;
            }
            return strCommand;
        }
    }
}
