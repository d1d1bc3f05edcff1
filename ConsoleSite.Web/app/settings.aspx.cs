/*
 * Code-behind for the company settings page. It loads one company row, chosen by the session CID,
 * into a tabbed form, lets the user edit and save it, and offers test actions for directory login
 * and outgoing mail. The first request fills the time-zone list and then calls loadFields. Saving
 * checks uploads and archive days, then calls SaveRecord, which writes the form and reloads the
 * stored row through loadFields. Because loadFields also runs VerifyValues and calculateTime, the
 * status labels and both clocks follow whatever values it has just shown. Handlers with a try
 * block collect problems in strErr and show them through valAdmin in their finally block.
 */
using System;
using System.Configuration;
using System.Data;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Net.Mail;
using System.IO;
using System.Security.AccessControl;

namespace Web.app
{
    public partial class settings : System.Web.UI.Page
    {
        private BL.JALVIRIOConsoleBL bl = new BL.JALVIRIOConsoleBL();
        private BL.JALVIRIOCommon blC = new BL.JALVIRIOCommon();
        /// <summary>
        /// Debug tracing is on only when DebugMode is exactly "1"; this flag and the location are
        /// passed to every trace call on the page.
        /// </summary>
        bool boolDebug = System.Configuration.ConfigurationManager.AppSettings["DebugMode"] == "1";
        string strDebugLocation = System.Configuration.ConfigurationManager.AppSettings["DebugLocation"];
        /// <summary>
        /// Collects error text for the current request; a non-empty value at the end of a handler
        /// marks valAdmin invalid and displays the text.
        /// </summary>
        string strErr = "";

        /// <summary>
        /// Writes the form to storage and then reloads the saved row into the form, so the page
        /// shows stored values rather than what was typed.
        /// </summary>
        private void SaveRecord()
        {
            int intNumRetry;
            // Any retry count that is not a whole number is replaced with 1 before saving, for
            // example "abc" becomes "1" while "5" is kept.
            if (!int.TryParse(this.txtNumRetry.Text, out intNumRetry) | this.txtNumRetry.Text == "")
            {
                this.txtNumRetry.Text = "1";
            }

            // Arguments are positional: the literal 0, null, 0 and "" fill fixed slots.
            // OverwriteFiles goes as 1 or 0, while the other checkboxes go as booleans. Path
            // fields pass through updateFolderName, the same step btnSave uses to build upload
            // targets, so stored paths and upload locations match.
            bl.updJALVIRIOCompany(int.Parse(Session["CID"].ToString()), this.CompanyName.Text, this.DomainName.Text, 0, bool.Parse(this.ddlRFAllowNoEnc.SelectedValue), 
                blC.updateFolderName(this.RFMPRPath.Text), blC.updateFolderName(this.RFPVTPath.Text), this.RFPVTPass.Text, 
                blC.updateFolderName(this.RFServerFilePath.Text), this.RFServerMP.Text, null, 0, "", 
                int.Parse(this.DistArchive.Text), int.Parse(this.ddlAuthType.SelectedValue), this.ddlTimeZone.SelectedValue, 
                (this.OverwriteFiles.Checked ? 1 : 0), this.chkCheckDeviceName.Checked,this.chkSendEmail.Checked,this.txtFCCommand.Text,
                int.Parse(blC.nz(this.txtNumRetry.Text,"0")),int.Parse(blC.nz(this.txtBackupCount.Text,"0")));

            // Reloading through loadFields reruns VerifyValues, so the status labels describe the
            // paths and passwords that were just stored.
            this.loadFields(bl.selJALVIRIOCompany(int.Parse(Session["CID"].ToString())).Tables[0].Rows[0]);
            // The company name is HTML-encoded because the label renders its text as markup.
            this.lblInfo.Text = "Your data for '" + HttpUtility.HtmlEncode(CompanyName.Text) + "' has been saved.";
        }

        /// <summary>
        /// Each check follows one pattern. The label starts blue, takes the text returned by
        /// VerifyInfo, and turns red unless that text is exactly "Verified".
        /// </summary>
        private void VerifyValues()
        {
            this.lblDomainValid.ForeColor = System.Drawing.Color.Blue;
            // The domain check looks in the RFMPRPath folder for a file matching the domain name
            // plus "-*.enp", for example "corp-*.enp" when the domain is corp.
            this.lblDomainValid.Text = bl.VerifyInfo("File", this.RFMPRPath.Text, this.DomainName.Text + "-*.enp");
            if (this.lblDomainValid.Text != "Verified") this.lblDomainValid.ForeColor = System.Drawing.Color.Red;

            this.lblRFMPRPathValid.ForeColor = System.Drawing.Color.Blue;
            this.lblRFMPRPathValid.Text = bl.VerifyInfo("File", this.RFMPRPath.Text, "pub.rfk");
            if (this.lblRFMPRPathValid.Text != "Verified") this.lblRFMPRPathValid.ForeColor = System.Drawing.Color.Red;

            this.lblRFPVTPathValid.ForeColor = System.Drawing.Color.Blue;
            this.lblRFPVTPathValid.Text = bl.VerifyInfo("File", this.RFPVTPath.Text, "pvt.rfk");
            if (this.lblRFPVTPathValid.Text != "Verified") this.lblRFPVTPathValid.ForeColor = System.Drawing.Color.Red;

            this.lblRFServerFilePathValid.ForeColor = System.Drawing.Color.Blue;
            // The server file path is checked as a directory with no file name, and the two
            // password checks below pass only the text.
            this.lblRFServerFilePathValid.Text = bl.VerifyInfo("Directory", this.RFServerFilePath.Text, "");
            if (this.lblRFServerFilePathValid.Text != "Verified") this.lblRFServerFilePathValid.ForeColor = System.Drawing.Color.Red;

            this.lblRFPVTPassValid.ForeColor = System.Drawing.Color.Blue;
            this.lblRFPVTPassValid.Text = bl.VerifyInfo("Password", this.RFPVTPass.Text, "");
            if (this.lblRFPVTPassValid.Text != "Verified") this.lblRFPVTPassValid.ForeColor = System.Drawing.Color.Red;

            this.lblRFServerMPValid.ForeColor = System.Drawing.Color.Blue;
            this.lblRFServerMPValid.Text = bl.VerifyInfo("Password", this.RFServerMP.Text, "");
            if (this.lblRFServerMPValid.Text != "Verified") this.lblRFServerMPValid.ForeColor = System.Drawing.Color.Red;

        }

        /// <summary>
        /// Shows the server clock beside the same moment converted into the time zone selected in
        /// the list.
        /// </summary>
        private void calculateTime()
        {
            DateTime dtm = DateTime.Now;
            // Converts from the server's local zone to the selected zone id. For example, 10:00 on
            // a server at UTC+0 shows as 12:00 for a zone at UTC+2.
            DateTime result = TimeZoneInfo.ConvertTimeBySystemTimeZoneId(dtm, TimeZoneInfo.Local.Id, this.ddlTimeZone.SelectedValue);
            this.lblServerTime.Text = "Server Time: " + dtm.ToString();
            this.lblMyTime.Text = "Your Time: " + result.ToString();
        }

        /// <summary>
        /// Copies one company row into the form controls. It sets tab visibility from session
        /// flags, picks the time zone, and runs the clocks and verification, so it can be called on
        /// the first load and again after a save.
        /// </summary>
        private void loadFields(DataRow currComp)
        {
            // Convert.ToBoolean of a missing session value gives false, so a product tab stays
            // hidden unless its flag is set.
            this.tabRoboForm.Visible = Convert.ToBoolean(Session["RFConsole"]);
            this.tabGalraTro.Visible = Convert.ToBoolean(Session["GSConsole"]);
            this.tabFileCollaboration.Visible = Convert.ToBoolean(Session["FCConsole"]);
            string GSOnlineAPI = ConfigurationManager.AppSettings["GSOnlineAPI"];

            this.CID.Text = currComp["CID"].ToString();
            this.CompanyName.Text = currComp["CompanyName"].ToString();
            this.DomainName.Text = currComp["DomainName"].ToString();
            string strTimeZone = currComp["TimeZone"].ToString();
            try
            {
                // The zone is chosen by its position in GetSystemTimeZones. This works because
                // Page_Load fills the list from the same enumeration before calling loadFields. An
                // unknown stored id throws TimeZoneNotFoundException and falls back to the
                // server's local zone.
                this.ddlTimeZone.SelectedIndex = System.TimeZoneInfo.GetSystemTimeZones().IndexOf(TimeZoneInfo.FindSystemTimeZoneById(strTimeZone));
            }
            catch (TimeZoneNotFoundException)
            {
                // TimeZone not found. Use local default.
                this.ddlTimeZone.SelectedIndex = System.TimeZoneInfo.GetSystemTimeZones().IndexOf(System.TimeZoneInfo.Local);
            }

            // Runs after the zone is selected so the displayed user time matches the stored zone.
            this.calculateTime();
            this.DistArchive.Text = currComp["DistArchive"].ToString();
            bl.loadChildDDL(int.Parse(Session["CID"].ToString()), ref this.ddlAuthType, "AuthType", (int.Parse(currComp["ATID"].ToString())), "");

            // The authentication type is locked when the GS console flag is set and GSOnlineAPI
            // equals one fixed address; otherwise it is editable.
            if ((Convert.ToBoolean(Session["GSConsole"])) & (GSOnlineAPI == "http://console.example/API/"))
            {
                this.ddlAuthType.Enabled = false;
            }
            else
            {
                this.ddlAuthType.Enabled = true;
            }

            // The two options are added only once, because loadFields runs again on postback after
            // a save, when the list still holds its items.
            if (this.ddlRFAllowNoEnc.Items.Count == 0)
            {
                this.ddlRFAllowNoEnc.Items.Add("False");
                this.ddlRFAllowNoEnc.Items.Add("True");
            }
            // The stored value must end up as exactly "False" or "True"; setting SelectedValue to
            // anything not in the list throws.
            this.ddlRFAllowNoEnc.SelectedValue = blC.nz(currComp["RFAllowNoEnc"].ToString(), "False");
            this.RFMPRPath.Text = currComp["RFMPRPath"].ToString();
            this.RFPVTPath.Text = currComp["RFPVTPath"].ToString();
            this.RFPVTPass.Text = currComp["RFPVTPass"].ToString();
            this.RFServerFilePath.Text = currComp["RFServerFilePath"].ToString();
            this.RFServerMP.Text = currComp["RFServerMP"].ToString();
            // Only a stored "1" ticks the box, which matches SaveRecord writing 1 or 0.
            this.OverwriteFiles.Checked = (currComp["OverwriteFiles"].ToString() == "1" ? true : false);

            // Verification reads the text boxes just filled above, so it must come after the path
            // and password fields are set.
            this.VerifyValues();
            // bool.Parse accepts only True or False text, ignoring case. Any other stored value
            // throws, and the caller's catch reports it.
            this.chkCheckDeviceName.Checked = bool.Parse(currComp["CheckDeviceName"].ToString());
            this.chkSendEmail.Checked = bool.Parse(currComp["SendEmail"].ToString());
            this.txtFCCommand.Text = currComp["FCCommand"].ToString();
            this.txtNumRetry.Text = currComp["NumRetry"].ToString();
            this.txtBackupCount.Text = currComp["BackupCount"].ToString();
        }

        protected void Page_Load(object sender, EventArgs e)
        {
            try
            {
                 // Setup runs only on the first request; postbacks keep the list items and field
                 // values the user sees.
                 if (!Page.IsPostBack)
                {
                    // A parameterless SmtpClient takes its host and port from configuration; it is
                    // used only to display them.
                    System.Net.Mail.SmtpClient smtp = new System.Net.Mail.SmtpClient();
                    Session["SortExpression"] = string.Empty;
                    this.lblInfo.Text = "";

                    // The time-zone list must be filled before loadFields, which selects an entry
                    // by index.
                    foreach (TimeZoneInfo TZI in TimeZoneInfo.GetSystemTimeZones())
                    {
                        this.ddlTimeZone.Items.Add(new ListItem(TZI.DisplayName, TZI.Id));
                    }

                    this.loadFields(bl.selJALVIRIOCompany(int.Parse(Session["CID"].ToString())).Tables[0].Rows[0]);

                    this.txtConnectionString.Text = System.Configuration.ConfigurationManager.ConnectionStrings["ADServer"].ToString();
                    this.txtSMTPHost.Text = smtp.Host + ": " + smtp.Port;
                }
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                // Runs even after an exception, so errors from the catch block and from earlier
                // steps are both displayed.
                if (this.strErr != "")
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }

        }

        protected void btnValidate_Click(object sender, EventArgs e)
        {
            
        }

        /// <summary>
        /// Uploads key files when the RoboForm console is enabled, checks the archive days, and
        /// saves only when no message was collected. Uploads happen before the archive check, so a
        /// later validation error does not undo them.
        /// </summary>
        protected void btnSave_Click(object sender, EventArgs e)
        {
            try
            {
                blC.trace(" ", boolDebug, strDebugLocation);
                blC.trace("Company - btnSave_Click", boolDebug, strDebugLocation);

                if (Convert.ToBoolean(Session["RFConsole"]))
                {
                    string strFileName = this.UploadPUB.PostedFile.FileName;
                    // An empty stream means no file was chosen, so that upload is skipped without
                    // a message.
                    if (this.UploadPUB.PostedFile.InputStream.Length > 0)
                    {
                        // The name must match exactly and is case-sensitive, so "PUB.rfk" is
                        // rejected with a message.
                        if (strFileName == "pub.rfk")
                        {
                            blC.UploadFile(this.UploadPUB, blC.updateFolderName(this.RFMPRPath.Text) + strFileName);
                        }
                        else
                        {
                            strErr = strErr + "<br/> pub.rfk - Invalid File Name or Type.";
                        }
                    }
                    strFileName = this.UploadPVT.PostedFile.FileName;
                    if (this.UploadPVT.PostedFile.InputStream.Length > 0)
                    {
                        if (strFileName == "pvt.rfk")
                        {
                            blC.UploadFile(this.UploadPVT, blC.updateFolderName(this.RFPVTPath.Text) + strFileName);
                        }
                        else
                        {
                            strErr = strErr + "<br/> pvt.rfk - Invalid File Name or Type.";
                        }
                    }
                }

                // Non-numeric text makes int.Parse throw, which the catch reports. "0" gives the
                // first message, and "400" passes here but fails the 1 to 365 range below.
                if (int.Parse(this.DistArchive.Text) <= 0 | int.Parse(this.DistArchive.Text) % 1 != 0)
                {
                    strErr = strErr + "<br/> Disribution Archive Days must be an integer value.";
                }
                else
                {
                    int distsArchive = int.Parse(this.DistArchive.Text);
                    if (distsArchive < 1 | distsArchive > 365)
                    {
                        strErr = strErr + "<br/> Disribution Archive Days must be an integer value between 1 and 365.";
                    }
                }

                // The password field is cleared on every save attempt, whether or not the save
                // goes ahead.
                this.passwordField.Text = "";
                // Any message from the uploads or the range checks blocks the save.
                if (strErr == "")
                {
                    SaveRecord();
                }
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (this.strErr != "")
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }
        }

        protected void btnCancel_Click(object sender, EventArgs e)
        {
            try
            {
                Response.Redirect("/app/settings/");
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (this.strErr != "")
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }
        }

        protected void btnTestAD_Click(object sender, EventArgs e)
        {
            try
            {
                blC.trace(" ", boolDebug, strDebugLocation);
                blC.trace("Company - btnTestAD_Click", boolDebug, strDebugLocation);

                blC.trace(" Membership.Providers(MembershipProvider)", boolDebug, strDebugLocation);
                // The provider is looked up by the name "MembershipProvider" in configuration; if
                // there is none, the call below throws and the catch reports it.
                MembershipProvider mp = Membership.Providers["MembershipProvider"];

                blC.trace(" mp.ValidateUser - username: " + this.txtConnectionUserName.Text + " | password: " + blC.obfuscatePassword(this.txtConnectionPassword.Text), boolDebug, strDebugLocation);
                // The label shows "True" or "False" depending on whether the supplied credentials
                // validated.
                this.lblTestAD.Text = mp.ValidateUser(this.txtConnectionUserName.Text, this.txtConnectionPassword.Text).ToString();

            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (this.strErr != "")
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }
        }
        protected void btnSendEmail_Click(object sender, EventArgs e)
        {
            try
            {
                // Passed by reference so SendMailMessage can return a status, which is then passed
                // with "Email sent" to nz for the label text.
                Object outStatus = "";

                blC.SendMailMessage(this.txtEmail.Text, "", "", "Test email", "Test Outgoing Email", ref outStatus, "String", boolDebug, strDebugLocation);
                this.lblSendEmail.Text = blC.nz(outStatus, "Email sent");
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (this.strErr != "")
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }

        }

        protected void ddlTimeZone_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Selecting the first entry, index 0, leaves both displayed times unchanged.
            if (this.ddlTimeZone.SelectedIndex > 0) this.calculateTime();
        }
    }
}
