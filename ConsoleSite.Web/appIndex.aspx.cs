/*
 * Runs the console's home page: on first load it shows company and licence details, and the
 * Show/Hide button opens a dashboard. The dashboard holds disk space, user and group counts, and
 * the RF and GS console panels. Page_Load calls loadLicenseInfo, which fills lblActiveCAL;
 * loadDashboard later reads that label to work out remaining users, so it relies on that earlier
 * call. Warnings are appended to the lblErr* labels as "<br /> - " lines, often with a Go button
 * from buildLink. Errors collected in strErr surface through the valAdmin validator.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Data;
using System.IO;
using System.Configuration;
using System.Net.Mail;
using System.Security.Cryptography;
using BL;

namespace Web
{
    public partial class appIndex : System.Web.UI.Page
    {
        JALVIRIOConsoleBL bl = new JALVIRIOConsoleBL();
        JALVIRIOCommon blC = new JALVIRIOCommon();
        /// <summary>
        /// Tracing is on only when the DebugMode app setting is exactly "1"; any other value or a
        /// missing key turns it off.
        /// </summary>
        bool boolDebug = ConfigurationManager.AppSettings["DebugMode"] == "1";
        string strDebugLocation = ConfigurationManager.AppSettings["DebugLocation"];

        /// <summary>
        /// Error text shared across handlers; Page_Load's finally block shows it through valAdmin
        /// when it is not empty.
        /// </summary>
        string strErr = "";

        /// <summary>
        /// Runs when either the drive or the unit list changes, so the figures match the new
        /// selection.
        /// </summary>
        protected void DiskSpace_SelectedIndexChanged(object sender, EventArgs e)
        {
            populateDiskSpaceLabels();
        }
        private void populateDriveLetters()
        {
            // Only fixed drives are listed; removable, network and optical drives never appear in
            // the list.
            foreach (DriveInfo ld in DriveInfo.GetDrives())
            {
                if (ld.DriveType.Equals(DriveType.Fixed))
                {
                    ddlDriveNames.Items.Add(ld.Name);
                }
            }
        }
        /// <summary>
        /// Shows free and total space for the selected drive, divided by the unit divisor held as
        /// the value of ddlDiskSpaceFormat. With a divisor of 1048576, 5368709120 free bytes show
        /// as 5120.
        /// </summary>
        private void populateDiskSpaceLabels()
        {
            decimal decMB, decGB;
            foreach (DriveInfo ld in DriveInfo.GetDrives())
            {
                // Drives that are not ready are skipped, so the labels keep their old text for
                // them.
                if (ld.IsReady && ld.Name == ddlDriveNames.SelectedValue)
                {
                    decMB = decimal.Parse(ld.AvailableFreeSpace.ToString()) / decimal.Parse(ddlDiskSpaceFormat.SelectedValue);
                    decGB = decimal.Parse(ld.TotalSize.ToString()) / decimal.Parse(ddlDiskSpaceFormat.SelectedValue);
                    lblFreeSpace.Text = Math.Round(decMB, 2).ToString();
                    lblTotalSpace.Text = Math.Round(decGB, 2).ToString();
                    // Both values use the same divisor, so the ratio does not depend on the unit.
                    // For example, 5 free out of 100 total gives 0.05, which is below 0.1, so the
                    // free figure turns red.
                    if ((decMB / decGB) < decimal.Parse("0.1"))
                    {
                        lblFreeSpace.ForeColor = System.Drawing.Color.Red;
                    }
                }
            }
        }

        /// <summary>
        /// Builds every dashboard figure from one summary DataSet. Table 0 row 0 holds the counts,
        /// table 1 row 0 holds company paths and the domain, and table 2 lists users. Tables 3 to 6
        /// hold recent, current and missed GS jobs and error counts.
        /// </summary>
        private void loadDashboard()
        {
            DataAccess da = new DataAccess();
            populateDriveLetters();
            populateDiskSpaceLabels();

            // Clearing these first matters because every warning below is appended with +=;
            // otherwise a second Show would repeat old messages.
            lblErrUser.Text = "";
            lblErrGroup.Text = "";
            lblErrRFFile.Text = "";
            lblErrGSJob.Text = "";
            lblErrRecentGSJob.Text = "";
            lblErrCurrentGSJob.Text = "";
            lblErrMissedGSJob.Text = "";
            lblErrCountGSJob.Text = "";

            DataSet dsJALVIRIOConsoleSummary = bl.selJALVIRIOConsoleSummary(
                int.Parse(Session["CID"].ToString()),
                bool.Parse(Session["RFConsole"].ToString()),
                bool.Parse(Session["GSConsole"].ToString()));

            DataSet dsUsers;
            DataRow drJALVIRIOConsoleSummary = dsJALVIRIOConsoleSummary.Tables[0].Rows[0];

            lblActiveUsers.Text = drJALVIRIOConsoleSummary["UserCount"].ToString();
            // Remaining licences are the CAL count minus active users. With 50 CALs and 45 users,
            // 5 remain and the label turns red. With 52 users, -2 remain, and the over-limit
            // message is added as well.
            lblRemainingUsers.Text = (int.Parse(lblActiveCAL.Text) - int.Parse(lblActiveUsers.Text)).ToString();
            if (int.Parse(lblRemainingUsers.Text) <= 10)
            {
                lblRemainingUsers.ForeColor = System.Drawing.Color.Red;
                if (int.Parse(lblRemainingUsers.Text) < 0)
                {
                    lblErrUser.Text += "<br /> - Your User count has exceeded your CAL count, and all Console Services have been disabled. Please contact Valrabex to purchase more licenses";
                }
            }
            else
            {
                lblRemainingUsers.ForeColor = System.Drawing.Color.Blue;
            }
            if (int.Parse(drJALVIRIOConsoleSummary["UserIssueCount"].ToString()) > 0)
            {
                lblErrUser.Text += "<br /> - " + drJALVIRIOConsoleSummary["UserIssueCount"].ToString() + " Users with Issues<sup>*</sup>" + buildLink("Report", "102");
            }
            lblActiveGroups.Text = drJALVIRIOConsoleSummary["GroupCount"].ToString();
            if (int.Parse(drJALVIRIOConsoleSummary["GroupIssueCount"].ToString()) > 0)
            {
                lblErrGroup.Text += "<br /> - " + drJALVIRIOConsoleSummary["GroupIssueCount"].ToString() + " Groups with Issues<sup>*</sup>" + buildLink("Report", "104");
            }

            int i, countNeverSynced, countMsgRFOld, countMsgGSOld;

            // The panel shows only when the licence turns the console on.
            if (Convert.ToBoolean(Session["RFConsole"]))
            {
                pnlRF.Visible = true;
                lblActiveRFFile.Text = drJALVIRIOConsoleSummary["RFFileCount"].ToString();
                if (int.Parse(drJALVIRIOConsoleSummary["RFFileIssueCount"].ToString()) > 0)
                {
                    lblErrRFFile.Text += "<br /> - " + drJALVIRIOConsoleSummary["RFFileIssueCount"].ToString() + " Files with Issues<sup>*</sup>" + buildLink("Report", "202");
                }

                // These counters are reset inside the RF branch, so they only count while
                // RFConsole is on. The GS sync warning below is also only built here.
                countNeverSynced = 0;
                countMsgRFOld = 0;
                countMsgGSOld = 0;
                // Missing folders are created before Directory.GetFiles searches them; a missing
                // folder would make that search throw.
                if (!Directory.Exists(dsJALVIRIOConsoleSummary.Tables[1].Rows[0]["RFMPRPath"].ToString()))
                {
                    Directory.CreateDirectory(dsJALVIRIOConsoleSummary.Tables[1].Rows[0]["RFMPRPath"].ToString());
                }
                
                for (i = 0; i < dsJALVIRIOConsoleSummary.Tables[2].Rows.Count; i++)
                {
                    if (!Directory.Exists(dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["RFDataPath"].ToString()))
                    {
                        Directory.CreateDirectory(dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["RFDataPath"].ToString());
                    }
                    // A user counts as never synced only when neither the company MPR folder nor
                    // the user's own data folder holds a file named
                    // "<DomainName>-<UserName>_*.enp". For domain CORP and user jdoe the pattern
                    // is "CORP-jdoe_*.enp".
                    if ((Directory.GetFiles(dsJALVIRIOConsoleSummary.Tables[1].Rows[0]["RFMPRPath"].ToString(), dsJALVIRIOConsoleSummary.Tables[1].Rows[0]["DomainName"].ToString() + "-" + dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["UserName"].ToString() + "_*.enp").Length == 0) &&
                        (Directory.GetFiles(dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["RFDataPath"].ToString(), dsJALVIRIOConsoleSummary.Tables[1].Rows[0]["DomainName"].ToString() + "-" + dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["UserName"].ToString() + "_*.enp").Length == 0))
                    {
                        countNeverSynced += 1;
                    }

                    // One status lookup runs per user. Only the action name, the UID and the
                    // company id matter here; the other arguments are left blank, zero or false.
                    dsUsers = da.JALVIRIOUser("Status", int.Parse(blC.nz(dsJALVIRIOConsoleSummary.Tables[2].Rows[i]["UID"].ToString(), "0")), int.Parse(Session["CID"].ToString()), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, false, false);
                    // A user counts as stale when the RF status date is more than seven days
                    // before now.
                    if (DateTime.Parse(blC.nz(dsUsers.Tables[0].Rows[0]["RFStatusDate"].ToString(), "1/1/1900")) < DateTime.Now.AddDays(-7))
                    {
                        countMsgRFOld += 1;
                    }
                    if (DateTime.Parse(blC.nz(dsUsers.Tables[0].Rows[0]["GSStatusDate"].ToString(), "1/1/1900")) < DateTime.Now.AddDays(-7))
                    {
                        countMsgGSOld += 1;
                    }
                }
                if (countMsgRFOld > 0)
                {
                    lblErrRFFile.Text += "<br /> - " + countMsgRFOld + " Users have never Synced or last Synced more than 7 days ago" + buildLink("AdminPage", "/app/users");
                }
                if (countMsgGSOld > 0)
                {
                    lblErrGSJob.Text += "<br /> - " + countMsgGSOld + " Users have never Synced or last Synced more than 7 days ago" + buildLink("AdminPage", "/app/users");
                }

                if (countNeverSynced > 0)
                {
                    lblErrRFFile.Text += "<br /> - " + countNeverSynced + " Users do not have an ENP file" + buildLink("AdminPage", "/app/users");
                }

                lblActiveRFJob.Text = drJALVIRIOConsoleSummary["RFJobCount"].ToString();
                lblActiveRFTemplate.Text = drJALVIRIOConsoleSummary["RFTemplateCount"].ToString();
            }

            if (Convert.ToBoolean(Session["GSConsole"]))
            {
                pnlGS.Visible = true;
                lblActiveGSJob.Text = drJALVIRIOConsoleSummary["GSJobCount"].ToString();
                if (int.Parse(drJALVIRIOConsoleSummary["GSJobIssueCount"].ToString()) > 0)
                {
                    lblErrGSJob.Text += "<br /> - " + drJALVIRIOConsoleSummary["GSJobIssueCount"].ToString() + " Jobs with Issues<sup>*</sup>" + buildLink("Report", "302");
                }

                lblRecentGSJob.Text = dsJALVIRIOConsoleSummary.Tables[3].Rows.Count.ToString();
                countNeverSynced = 0;
                i = 0;
                // The loop bound is the row count just written to the label, so it walks every row
                // of table 3.
                for (i = 0; i < int.Parse(lblRecentGSJob.Text); i++)
                {
                    if (DateTime.Parse(dsJALVIRIOConsoleSummary.Tables[3].Rows[i]["JobStatusDate"].ToString()) < DateTime.Now.AddDays(-7))
                    {
                        countNeverSynced += 1;
                    }
                }
                if (countNeverSynced > 0)
                {
                    lblErrRecentGSJob.Text += "<br /> - " + countNeverSynced.ToString() + " Jobs last ran more than 7 days ago" + buildLink("Report", "303");
                }

                lblCurrentGSJob.Text = dsJALVIRIOConsoleSummary.Tables[4].Rows.Count.ToString();
                countNeverSynced = 0;
                i = 0;
                for (i = 0; i < int.Parse(lblCurrentGSJob.Text); i++)
                {
                    // A current job is flagged when its status date is more than one hour old. A
                    // job stamped at 09:00 is flagged at 10:01 but not at 09:59.
                    if (DateTime.Parse(dsJALVIRIOConsoleSummary.Tables[4].Rows[i]["JobStatusDate"].ToString()) < DateTime.Now.AddHours(-1))
                    {
                        countNeverSynced += 1;
                    }
                }
                if (countNeverSynced > 0)
                {
                    lblErrCurrentGSJob.Text += "<br /> - " + countNeverSynced.ToString() + " Jobs running more than 1 hour" + buildLink("Report", "304");
                }

                if (dsJALVIRIOConsoleSummary.Tables[5].Rows.Count > 0)
                {
                    lblErrMissedGSJob.Text += "<br /> - " + dsJALVIRIOConsoleSummary.Tables[5].Rows.Count.ToString() + " Jobs missed runs" + buildLink("Report", "305");
                }

                int countError1, countError7, countError31;
                countError1 = 0;
                countError7 = 0;
                countError31 = 0;

                i = 0;
                // The three windows are summed separately across all rows, and each gets its own
                // line only when its total is above zero. Only the 31-day line carries a report
                // button.
                for (i = 0; i < dsJALVIRIOConsoleSummary.Tables[6].Rows.Count; i++)
                {
                    countError1 += int.Parse(blC.nz(dsJALVIRIOConsoleSummary.Tables[6].Rows[i]["ErrCount1"].ToString(), "0"));
                    countError7 += int.Parse(blC.nz(dsJALVIRIOConsoleSummary.Tables[6].Rows[i]["ErrCount7"].ToString(), "0"));
                    countError31 += int.Parse(blC.nz(dsJALVIRIOConsoleSummary.Tables[6].Rows[i]["ErrCount31"].ToString(), "0"));
                }
                if (countError1 > 0)
                {
                    lblErrCountGSJob.Text += "<br /> - " + countError1.ToString() + " Errors in the last 1 day";
                }
                if (countError7 > 0)
                {
                    lblErrCountGSJob.Text += "<br /> - " + countError7.ToString() + " Errors in the last 7 days";
                }
                if (countError31 > 0)
                {
                    lblErrCountGSJob.Text += "<br /> - " + countError31.ToString() + " Errors in the last 31 days" + buildLink("Report", "306");
                }
            }
        }

        /// <summary>
        /// Returns HTML for a "Go" button. Report links point to /app/reports?rptToRun=&lt;id&gt;,
        /// and AdminPage links point to the path given. The inner quotes are written as &amp;#39;
        /// because the onclick attribute is delimited by single quotes. buildLink("Report", "302")
        /// gives onclick='location.href=&amp;#39;/app/reports?rptToRun=302&amp;#39;'. With
        /// NewWindow true, the target is wrapped in window.open(...) instead.
        /// </summary>
        private string buildLink(string strLinkType, string strLinkDetail, bool NewWindow = false)
        {
            string strReturn = "";
            switch (strLinkType)
            {
                case "Report":
                    strReturn = " <input type=button value='Go' class='details_button' onclick='" +
                                (NewWindow ? "window.open(" : "location.href=") +
                                "&#39;/app/reports?rptToRun=" + strLinkDetail + "&#39;" +
                                (NewWindow ? ")" : "") + "' >";
                    break;
                case "AdminPage":
                    strReturn = " <input type=button value='Go' class='details_button' onclick='" +
                                (NewWindow ? "window.open(" : "location.href=") +
                                "&#39;" + strLinkDetail + "&#39;" +
                                (NewWindow ? ")" : "") + "' >";
                    break;
                default:
                    strReturn = "";
                    // Any other link type returns an empty string and appends a note to strErr
                    // instead of failing.
                    strErr += " (This Link Type is not yet configured)";
                    break;
            }
            return strReturn;
        }

        /// <summary>
        /// Fills the company, trial, settings, CAL and expiry details from session values and the
        /// company row.
        /// </summary>
        private void loadLicenseInfo()
        {
            DateTime gatherDate;
            lblInfo.Text = "";

            lblCompany.Text = Session["CompanyName"].ToString();

            if ((Convert.ToBoolean(Session["TrialLicense"])))
            {
                lblErrCompany.Text += "<br /> - This is a trial License. Please contact Valrabex to get the Production license file for your organization";
            }

            DataRow dr = bl.selJALVIRIOCompany(int.Parse(Session["CID"].ToString())).Tables[0].Rows[0];
            // The single & and | operators do not short-circuit, so all five VerifyInfo calls run
            // even when RFConsole is off. The warning appears only if RFConsole is on and any
            // check returns "*** NOT VERIFIED".
            if ((Convert.ToBoolean(Session["RFConsole"])) &
                ((bl.VerifyInfo("File", dr["RFMPRPath"].ToString(), "pub.rfk") == "*** NOT VERIFIED") |
                 (bl.VerifyInfo("File", dr["RFPVTPath"].ToString(), "pvt.rfk") == "*** NOT VERIFIED") |
                 (bl.VerifyInfo("Directory", dr["RFServerFilePath"].ToString(), "") == "*** NOT VERIFIED") |
                 (bl.VerifyInfo("Password", dr["RFPVTPass"].ToString(), "") == "*** NOT VERIFIED") |
                 (bl.VerifyInfo("Password", dr["RFServerMP"].ToString(), "") == "*** NOT VERIFIED")))
            {
                // The plain assignment replaces any trial-licence text already in lblErrCompany.
                lblErrCompany.Text = "<br /> - Invalid Company Settings" + buildLink("AdminPage", "/app/settings");
            }

            // The dashboard later parses this label as an int, so it must hold a whole number.
            lblActiveCAL.Text = Session["CALCountValue"].ToString();
            lblExpirationDate.Text = ((DateTime)(Session["AMPaidTillValue"])).ToString("MM/dd/yyyy");
            // The warning starts 60 days before expiry. TimeSpan.Days truncates, so an expiry 44.5
            // days away shows "( 44 )".
            if (DateTime.Parse(Session["AMPaidTillValue"].ToString()) <= DateTime.Now.AddDays(60))
            {
                lblExpirationDate.ForeColor = System.Drawing.Color.Red;
                lblErrExpirationDate.Text += "<br /> - Your License file is due to expire in ( " + (DateTime.Parse(Session["AMPaidTillValue"].ToString()) - DateTime.Now).Days + " ) days, which will disable your Console. Please contact Valrabex to purchase or extend your license";
            }

            string settingsPath;

            // Looks for ReadMe.txt by climbing from the application base directory with
            // Directory.GetParent twice.
            settingsPath = Directory.GetParent(Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString() + "\\ReadMe.txt";
            gatherDate = File.GetLastWriteTimeUtc(settingsPath);
            // The release note shows for seven days after ReadMe.txt was last written. If the file
            // is missing, GetLastWriteTimeUtc returns a 1601 date, so the note never shows.
            if (gatherDate.AddDays(7) >= DateTime.Now)
            {
                lblReleaseNotes.Text = "<p> * New Release ( " + gatherDate.ToString("d") + " ):" + buildLink("AdminPage", "/support", true) + "</p>";
            }
        }

        protected void Page_Load(object sender, EventArgs e)
        {
            try
            {
                // Only the first request loads licence info; postbacks keep the labels as they
                // were rendered.
                if (!IsPostBack)
                {
                    blC.trace(" ", boolDebug, strDebugLocation);
                    blC.trace("Admin - Page_Load", boolDebug, strDebugLocation);
                    // A company id of "0" means no company is loaded, so the dashboard button
                    // stays disabled and licence info is skipped.
                    if (Session["CID"].ToString() == "0")
                    {
                        btnShowDashboard.Enabled = false;
                    }
                    else
                    {
                        btnShowDashboard.Enabled = true;
                        blC.trace(" loadLicenseInfo", boolDebug, strDebugLocation);
                        loadLicenseInfo();
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception, including a missing session value, is passed to
                // ProcessUnhandledException, which may add text to strErr.
                blC.ProcessUnhandledException(ex, ref strErr);
            }
            finally
            {
                // An invalid validator with strErr as its message shows the collected errors on
                // the page.
                if (strErr != "")
                {
                    valAdmin.ErrorMessage = strErr;
                    valAdmin.IsValid = false;
                }
            }
        }

        protected void btnSendLicData_Click(object sender, EventArgs e)
        {
            // This local strErr hides the field, so errors from sending go to lblInfo rather than
            // to valAdmin.
            object strErr = "";
            lblInfo.Text = "";
            // The body carries the licence string from session between "|" markers, plus the
            // version.
            string strBody = "License File String: | " + Session["LicData"].ToString() + " | " + Environment.NewLine + Environment.NewLine +
                "Version: " + Session["Version"] + Environment.NewLine;
            blC.SendMailMessage("licensing@vendor.example", "", "", "Valrabex Management Console - License File", strBody, ref strErr, "String", boolDebug, strDebugLocation);
            lblInfo.Text = blC.nz(strErr, "Data has been sent to Valrabex for License File Creation");
        }

        /// <summary>
        /// Toggles the dashboard using the button's own text as state. Each "Show" reloads every
        /// figure, while "Hide" only hides the panel.
        /// </summary>
        protected void btnShowDashboard_Click(object sender, EventArgs e)
        {
            blC.trace(" ", boolDebug, strDebugLocation);
            blC.trace("btnShowDashboard_click", boolDebug, strDebugLocation);
            if (btnShowDashboard.Text == "Show")
            {
                btnShowDashboard.Text = "Hide";
                pnlDashboard.Visible = true;
                blC.trace(" loadDashboard", boolDebug, strDebugLocation);
                loadDashboard();
            }
            else
            {
                btnShowDashboard.Text = "Show";
                pnlDashboard.Visible = false;
            }
        }
    }
}
