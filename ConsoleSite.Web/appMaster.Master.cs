/*
 * Master page that checks session state and per-page rights on every request, switches on the
 * navigation links those rights allow, and lets a user with the admin session flag change the
 * active company. Page_Load first requires LoggedIn. It then looks up the lowercased request path
 * in the table from BuildRightsTable, and a user with no matching right is sent to /login with the
 * session cleared. EnableLinks reads the same table by link ID. Changing company rewrites CID,
 * CompanyName and licence values in Session, then redirects to /app so the next Page_Load runs
 * under the new company. Every handler reports failures through strErr and the page's validator.
 */
using System;
using System.IO;
using System.Data;
using System.Data.SqlClient;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Net.NetworkInformation;

using System.Configuration;

using BL;

namespace Web
{
    public partial class appMaster : System.Web.UI.MasterPage
    {
        JALVIRIOConsoleBL bl = new JALVIRIOConsoleBL();
        JALVIRIOCommon blC = new JALVIRIOCommon();

        //variables for BL trace
        bool boolDebug = System.Configuration.ConfigurationManager.AppSettings["DebugMode"] == "1";
        /// <summary>
        /// Passed with boolDebug to every trace call; boolDebug is true only when DebugMode is
        /// exactly "1", and this path is null when DebugLocation is absent from appSettings.
        /// </summary>
        string strDebugLocation = System.Configuration.ConfigurationManager.AppSettings["DebugLocation"];

        /// <summary>
        /// Filled by ProcessUnhandledException through ref; any non-empty value marks the validator
        /// invalid in the handler's finally block, and it starts empty for each request because
        /// each request gets a new page instance.
        /// </summary>
        private string strErr = "";

        /// <summary>
        /// Each row maps a lowercase page path to the Session key holding the right it needs and to
        /// the HyperLink ID that right unlocks; a page or link may appear in several rows, and
        /// having any one of their rights is enough.
        /// </summary>
        private DataTable BuildRightsTable()
        {
            DataTable tblRights = new DataTable();
            tblRights.Columns.Add("WebForm", typeof(System.String));
            tblRights.Columns.Add("AdminRight", typeof(System.String));
            tblRights.Columns.Add("Link", typeof(System.String));

            // Every logged-in user can open the index because LoggedIn is itself the right, and
            // the empty Link means no hyperlink is tied to it.
            tblRights.Rows.Add("/app/index.aspx", "LoggedIn", "");
            tblRights.Rows.Add("/app/settings/index.aspx", "Company", "lnkCompany");
            tblRights.Rows.Add("/app/users/index.aspx", "User", "lnkUser");
            tblRights.Rows.Add("/app/users/bulk-import.aspx", "User", "lnkUserBulkImport");
            tblRights.Rows.Add("/app/groups/index.aspx", "Group", "lnkGroup");
            tblRights.Rows.Add("/app/roboform/files.aspx", "RFFile", "lnkRoboForm");
            tblRights.Rows.Add("/app/roboform/bulk-import-files.aspx", "RFFile", "lnkRoboFormImport");
            tblRights.Rows.Add("/app/roboform/export-data.aspx", "RFFile", "lnkRoboFormExport");
            // This upload page is guarded by the User right rather than RFFile, so it follows the
            // users link and not the other file pages.
            tblRights.Rows.Add("/app/roboform/upload-mpr.aspx", "User", "lnkUserUploadENP");
            tblRights.Rows.Add("/app/galratro/jobs.aspx", "GSJob", "lnkGalraTro");
            tblRights.Rows.Add("/app/reports/index.aspx", "Report", "lnkReport");
            tblRights.Rows.Add("/app/admin-tools.aspx", "Administrator", "lnkAdminTools");

            return tblRights;
        }

        /// <summary>
        /// Walks the control tree and enables each hyperlink whose ID has a row in tblRights whose
        /// right is on ("True") in Session. Links are only ever switched on here, never off, so their
        /// disabled state must come from markup.
        /// </summary>
        private void EnableLinks(ControlCollection Cs, DataTable tblRights)
        {
            string sControlType;

            foreach(Control C in Cs)
            {
                // Matching is by the runtime type's simple name, so a subclass of HyperLink or
                // Panel has a different name and is neither enabled nor searched.
                sControlType = C.GetType().UnderlyingSystemType.Name;
                switch(sControlType)
                {
                    case "HyperLink":
                        // Only hyperlinks matching a row can be enabled. A link with several rows
                        // is enabled if any one of their rights is on.
                        DataRow[] drRights = tblRights.Select("Link = '" + C.ID + "'");

                        for(int i = 0; i < drRights.Length; i++)
                        {
                            DataRow R = drRights[i];
                            // Convert.ToBoolean treats a missing (null) Session entry as false,
                            // parses the strings "True"/"False" ignoring case, and throws on any
                            // other text.
                            if(Convert.ToBoolean(Session[R["AdminRight"].ToString()]))
                            {
                                HyperLink Ctrl = (HyperLink)C;
                                Ctrl.Enabled = true;
                            }
                        }
                        break;
                    // Only these container types are searched for nested links; links inside any
                    // other container type stay in their markup state.
                    case "corpweb_master":
                    case "ContentPlaceHolder":
                    case "HtmlForm":
                    case "Panel":
                        EnableLinks(C.Controls, tblRights);
                        break;
                    default:
                        break;
                }
            }
        }
        protected void Page_Load(object sender, EventArgs e)
        {
            // Rebuilt on every request and shared by the permission check below and by
            // EnableLinks.
            DataTable tblRights = BuildRightsTable();

            try
            {
                // Reset first so the validator is invalid only when this request itself records an
                // error.
                valJALVIRIOConsole.IsValid = true;

                // A pending RedirectText is shown just once: it is only read when ThankYou is set,
                // and it is cleared right after display.
                if(Session["ThankYou"] != null)
                {
                    lblInfo.Text = Session["RedirectText"].ToString();
                    Session["RedirectText"] = null;
                }

                // With no LoggedIn entry, every other Session value is untrusted, so the whole
                // session is cleared before the redirect to login.
                if(Session["LoggedIn"] == null)
                {
                    Session.Clear();
                    Session["ErrText"] = "You must log in before you can view this page";
                    Response.Redirect("/login");
                }
                else // Admin trying to access a page for which he does not have permission, throw them to the index page
                {
                    // FileInfo.ToString returns the path as given, so the key is just the
                    // lowercased absolute path; e.g. "/app/Users/Index.aspx" becomes
                    // "/app/users/index.aspx" and matches the row needing the User right.
                    FileInfo fiRequestInfo = new FileInfo(HttpContext.Current.Request.Url.AbsolutePath);
                    string AbsoluteURL = fiRequestInfo.ToString().ToLower();

                    bool bRight = false;
                    // Single quotes are doubled because DataTable.Select filter strings quote
                    // literals with them.
                    DataRow[] drRights = tblRights.Select("WebForm = '" + AbsoluteURL.Replace("'", "''") + "'");

                    for(int i = 0; i < drRights.Length; i++)
                    {
                        DataRow R = drRights[i];
                        if(Convert.ToBoolean(Session[R["AdminRight"].ToString()]))
                        {
                            bRight = true;
                        }
                    }

                    // A path with no row in the table, or whose rights are all off, falls here, so
                    // every page outside the table sends the user back to login.
                    if(!bRight)
                    {
                        Session.Clear();
                        Session["ErrText"] = "You tried to access a page for which you do not have permission. Bad User!!!";
                        Response.Redirect("/login");
                    }

                    lblDisplayName.Text = Session["DisplayName"] + " (" + Session["CompanyName"] + ")";
                    // For company 0 the links are left in their markup state and none is switched
                    // on.
                    if(Session["CID"].ToString() != "0")
                        EnableLinks(this.Controls, tblRights);
                }
            
                // Assumes JALVIRIOAdmin is always set to "True" or "False". If it is missing or
                // anything else, parsing throws and the validator shows the error.
                if(bool.Parse(Session["JALVIRIOAdmin"].ToString()))
                {
                    // Filling the list only on the first load keeps the posted selection intact,
                    // so SelectedIndexChanged can still read it.
                    ddlCompanyList.Visible = true;
                    if(!IsPostBack)
                        bl.loadChildDDL(int.Parse(Session["CID"].ToString()), ref ddlCompanyList, "Company", 0, "");
                }
                else
                {
                    ddlCompanyList.Visible = false;
                }           
            }
            catch(Exception ex)
            {
                // Converts the exception into the message text in strErr, which the finally block
                // passes to the validator.
                blC.ProcessUnhandledException(ex, ref strErr);
            }
            finally
            {
                if(strErr != "")
                {
                    valJALVIRIOConsole.ErrorMessage = strErr;
                    valJALVIRIOConsole.IsValid = false;
                }
            }
        }

        /// <summary>
        /// Makes the company chosen in ddlCompanyList the active one in Session, checks the licence
        /// data against this server, and records any mismatch in RedirectText instead of blocking
        /// the change.
        /// </summary>
        protected void ddlCompanyList_SelectedIndexChanged(object sender, EventArgs e)
        {
            bool boolParse = false;

            bool boolTB = false;
            bool boolRFC = false;
            bool boolGSC = false;
            bool boolFCC = false;
            bool boolPWA = false;
            bool boolPWC = false;
            bool boolPWS = false;
            bool boolGSL = false;
            bool boolFF = false;

            int intCompanyNum = 0;
            string strCompanyName = "";
            string strDomain = "";
            string strServerID = "";
            string strDBServer = "";
            string strDatabase = "";
            int intCALCountValue = 0;
            DateTime dtAMPaidTillValue = new DateTime();
            string strLicData = "";
            string strSecureData = "";
            bool boolTrialUser = false;

            DataRow dr = null;

            System.Configuration.ConnectionStringSettings cnSettings = null;
            string serverID = null;
            string strServer = null;
            string strDBase = null;
            string strLocalDomain = null;
            int posStart = 0;
            int posEnd = 0;

            DataAccess dac = new DataAccess();

            try
            {
                blC.trace(" ", boolDebug, strDebugLocation);
                blC.trace(" JALVIRIOConsole.Master - ddlCompanyList_SelectedIndexChanged", boolDebug, strDebugLocation);

                lblInfo.Text = "";

                // SelectedValue must parse as an int, or the exception is reported through the
                // validator.
                intCompanyNum = int.Parse(ddlCompanyList.SelectedValue);

                //get companyname
                dr = bl.selJALVIRIOCompany(intCompanyNum).Tables[0].Rows[0];
                // Takes the first row of the first table; if the company has no row, indexing
                // throws and the change is aborted before Session is touched.
                strCompanyName = dr["CompanyName"].ToString();

                // Every ref argument is an output of the licence file for this company;
                // strCompanyName is passed by ref too, so the parse may replace the name read from
                // the database.
                boolParse = bl.ParseConsoleLicense(Server.MapPath("/JALVIRIOConsoleLicense.xml"),
                            "JALVIRIO Enterprise Managed Console", ref boolTB, ref boolRFC, ref boolGSC, ref boolFCC, ref boolPWA,
                            ref boolPWC, ref boolPWS, ref boolGSL, ref boolFF, intCompanyNum, ref strCompanyName,
                            ref strDomain, ref strServerID, ref strDBServer, ref strDatabase, ref intCALCountValue, ref dtAMPaidTillValue,
                            ref strLicData, ref strSecureData, ref boolTrialUser, boolDebug, strDebugLocation);

                blC.trace("  boolParse: " + boolParse, boolDebug, strDebugLocation);

                // These Session values are written before any licence comparison, so they stay in
                // place even when a mismatch message is set below.
                Session["CID"] = intCompanyNum;
                Session["CompanyName"] = strCompanyName;
                Session["CALCountValue"] = intCALCountValue;
                Session["AMPaidTillValue"] = dtAMPaidTillValue;

                // When the machine reports no domain, the licensed domain is used instead, so the
                // domain comparison below then always matches.
                strLocalDomain = blC.nz(IPGlobalProperties.GetIPGlobalProperties().DomainName, "").Trim();

                if(string.IsNullOrEmpty(strLocalDomain))
                    strLocalDomain = strDomain;

                //getServerID
                serverID = blC.createID();

                //getDatabase
                cnSettings = System.Configuration.ConfigurationManager.ConnectionStrings["JALVIRIO"];
                // Requires the connection string to begin with a "server=" segment directly
                // followed by a "database=" segment; e.g. "server=S1;database=DB;..." gives
                // "server=" at 0, posStart 7, first ';' at 9, so strServer is "S1".
                posStart = cnSettings.ConnectionString.IndexOf("server=") + 7;
                posEnd = cnSettings.ConnectionString.IndexOf(";");
                strServer = cnSettings.ConnectionString.Substring(posStart, posEnd - posStart);

                // For the same string, posStart is 19 and posEnd becomes 11 + 9 = 20, so the
                // length is 20 - 18 = 2 and strDBase is "DB"; the "- (posStart - 1)" offsets the
                // one-short posEnd.
                posStart = cnSettings.ConnectionString.IndexOf("database=") + 9;
                posEnd = cnSettings.ConnectionString.Substring(posEnd + 1).IndexOf(";") + posEnd;
                strDBase = cnSettings.ConnectionString.Substring(posStart, posEnd - (posStart - 1));

                blC.trace("  GenerateSignature: " + (boolTB ? "TB " : "") + (boolRFC ? "RFConsole " : "") + (boolGSC ? "GSConsole " : "") + (boolFCC ? "FCConsole " : "") + (boolPWA ? "PWAudit " : "") + (boolPWC ? "PWChanger " : "") + (boolPWS ? "PWSync " : "") + (boolGSL ? "SecureLogin " : "") + (boolFF ? "FormFiller " : "") + " | " + strCompanyName + " | " + strLocalDomain + " | " + serverID + " | " + strServer + " | " + strDBase + " | " + intCALCountValue + " | " + dtAMPaidTillValue + " | " + strSecureData + " | " + boolTrialUser, boolDebug, strDebugLocation);
                // The signature is built from the locally derived server, database, domain and
                // server ID rather than the licensed ones, while the paid-till date is formatted
                // "M/dd/yyyy" (month unpadded, day two digits).
                Session["LicData"] = bl.GenerateSignature(boolTB, boolRFC, boolGSC, boolFCC, boolPWA, boolPWC, boolPWS, boolGSL, boolFF,
                                        strCompanyName, strLocalDomain, serverID, strServer, strDBase,
                                        intCALCountValue.ToString(), dtAMPaidTillValue.ToString("M/dd/yyyy"), strLicData, strSecureData, boolTrialUser);


                // Reset on every company change, so only the trial company below keeps it set.
                Session["TrialLicense"] = false;
                blC.trace("  CompanyName: " + Session["CompanyName"] + " | AMPaidTillValue: " + (DateTime.Now < dtAMPaidTillValue) + " | Domain: " + (strDomain == strLocalDomain) + " | ServerID: " + (strServerID == serverID) + " | DBServer: " + (strDBServer == strServer) + " | Database: " + (strDatabase == strDBase), boolDebug, strDebugLocation);

                // Trial status depends only on an exact, case-sensitive match of the company name,
                // and trial companies skip the domain, server and database checks.
                if(Session["CompanyName"].ToString() == "JALVIRIOConsole_Trial")
                {
                    Session["TrialLicense"] = true;
                    // The licence counts as expired from the paid-till instant onward, not only
                    // after it.
                    if(DateTime.Now >= dtAMPaidTillValue)
                        Session["RedirectText"] = "Company: " + Session["CompanyName"] + " ( " + Session["CID"] + " ) is past Expiration Date."; 
                }
                else if(DateTime.Now >= dtAMPaidTillValue | strDomain != strLocalDomain |
                        strServerID != serverID | strDBServer != strServer | strDatabase != strDBase)
                {
                    // Reached for a non-trial company when the paid-till time has arrived or when
                    // the domain, server ID, database server or database name differs from the
                    // licence; the message is only stored and the change still completes.
                    Session["RedirectText"] = "Company: " + Session["CompanyName"] + " ( " + Session["CID"] + " ) invalid License File or Company Settings."; 
                }

                // Called with the "Login" action for the current UID under the new CID; UID must
                // already be in Session or parsing throws and the redirect is skipped.
                dac.JALVIRIOUser("Login", int.Parse(Session["UID"].ToString()), int.Parse(Session["CID"].ToString()), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, false, false);

                // Loading /app runs Page_Load again, which re-checks rights and re-enables links
                // for the new CID.
                Response.Redirect("/app");
            }
            catch(Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref strErr);
            }
            finally
            {
                if(strErr != "")
                {
                    valJALVIRIOConsole.ErrorMessage = strErr;
                    valJALVIRIOConsole.IsValid = false;
                }
            }
        }

        /// <summary>
        /// Clearing first removes LoggedIn and every right; after that only the farewell text in
        /// ThankYou remains for the next page to read.
        /// </summary>
        protected void btnLogout_Click(object sender, EventArgs e)
        {
            try
            {
                Session.Clear();
                Session["ThankYou"] = "Thank you for using the Valrabex Management Console. You are now logged out.";
                Response.Redirect("/login");
            }
            catch(Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref strErr);
            }
            finally
            {
                if(strErr != "")
                {
                    valJALVIRIOConsole.ErrorMessage = strErr;
                    valJALVIRIOConsole.IsValid = false;
                }
            }
        }
    }
}
