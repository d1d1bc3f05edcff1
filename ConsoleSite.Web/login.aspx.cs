/*
 * Signs users in and checks the console license before letting them into the app. Page_Load sets
 * focus and, on the first request, shows one-time messages left in Session. btnLogin_Click checks
 * credentials and copies the user's permissions into Session. It then parses the license file,
 * compares its domain, server ID, database server, database and paid-till date with the live
 * environment, and stores a signature of the live values in Session["LicData"]. Each failure
 * becomes text in strErr, which the finally block shows through valLogin; only an empty strErr
 * logs the login and redirects to /app.
 */
using System;
using System.Configuration;
using System.Data;
using System.Reflection;
using System.Net.NetworkInformation;
using System.Web.UI;
using System.Web.UI.WebControls;

using BL;

namespace Web
{
	public class login : Page
	{
		protected Label lblInfo;
		protected TextBox Email;
		protected CustomValidator valLogin;
		protected TextBox Password;
		protected Button btnLogin;
		protected Button btnSendLicData;

		JALVIRIOConsoleBL bl = new JALVIRIOConsoleBL();
		JALVIRIOCommon blC = new JALVIRIOCommon();
		/// <summary>
		/// Tracing is on only when DebugMode is exactly "1"; any other value or a missing key
		/// leaves it off, and DebugLocation goes to every trace call with it.
		/// </summary>
		private bool boolDebug = (ConfigurationManager.AppSettings["DebugMode"] == "1" ? true : false);
		private string strDebugLocation = ConfigurationManager.AppSettings["DebugLocation"];

		/// <summary>
		/// Collects error text for the current request; the finally blocks show it through valLogin
		/// whenever it is non-empty, and in btnLogin_Click only an empty value lets the login
		/// complete.
		/// </summary>
		private string strErr = "";

		protected void Page_Load(object sender, EventArgs e)
		{
			try
			{
				// Hidden on every load; btnLogin_Click, which runs after this, shows it again only
				// when the license check fails and a signature was stored.
				btnSendLicData.Visible = false;

                // Focus stays on Email until it holds text, so after a postback that kept the
                // typed address the cursor lands in Password.
                if (string.IsNullOrEmpty(Email.Text))
                {
                    Email.Focus();
                }
                else
                {
                    Password.Focus();
                }

				if (!IsPostBack)
				{
					blC.trace(" ", boolDebug, strDebugLocation);
					blC.trace("_Default - Page_Load", boolDebug, strDebugLocation);

					// Starts the first view with no error, so the validator only fails if strErr
					// is set below.
					valLogin.IsValid = true;
					// ErrText is a one-shot message: it is shown once through strErr and then
					// blanked, so a later load does not show it again.
					if (Session["ErrText"] != null && Session["ErrText"].ToString() != "")
					{
						strErr = "<br />(" + Session["ErrText"] + ")";
						Session["ErrText"] = "";
					}

					// RedirectText works the same way but goes to the info label instead of the
					// validator.
					if (Session["RedirectText"] != null && Session["RedirectText"].ToString() != "")
					{
						lblInfo.Text = Session["RedirectText"].ToString();
						Session["RedirectText"] = "";
					}
				}
			}
			catch (Exception ex)
			{
				// ProcessUnhandledException gets strErr by reference, so whatever it writes there
				// is shown by the finally block.
				blC.ProcessUnhandledException(ex, ref strErr);
			}
			finally
			{
				// Runs after an exception too, so both a session message and an exception message
				// reach valLogin.
				if (!string.IsNullOrEmpty(strErr))
				{
					valLogin.ErrorMessage = strErr;
					valLogin.IsValid = false;
				}
			}
		}

		protected void btnLogin_Click(System.Object sender, System.EventArgs e)
		{
			#region variable declarations
			// g flags the license as edited, expired or moved; once true the expiry text is added
			// to strErr, which stops the login from completing.
			bool g = false;
			// These receive the license fields by reference from ParseConsoleLicense and keep
			// these defaults if it does not set them.
			bool Tightbind = false;
			bool RFConsole = false;
			bool GSConsole = false;
			bool FCConsole = false;
			bool PWAudit = false;
			bool PWChanger = false;
			bool PWSync = false;
			bool SecureLogin = false;
			bool FormFiller = false;
			string Domain = "";
			string ServerID = "";
			string DBServer = "";
			string Database = "";
			int Numberofsystems = 0;
			DateTime AMPaidTill = new System.DateTime();
			string Notes = "";
			string Key = "";
			bool Demo = false;
			#endregion

			string licPath = null;
			int intH = 0;
			ConnectionStringSettings connectionStringSetting = null;
			string ServerIDnew = null;
			string DBServernew = null;
			string Databasenew = null;
			string Domainnew = null;
			int strlen = 0;
			int strlen2 = 0;
			bool parseSuccess = false;
			BL.DataAccess blA = new BL.DataAccess();

			try
			{
				DataSet ds = null;
				string CompanyNamenew = "";

				blC.trace("_Default - btnLogin_Click", boolDebug, strDebugLocation);

                bl.sEncryptAllPW(Email.Text.ToString(), Password.Text.ToString(), boolDebug, strDebugLocation);

                blC.trace(" UserLogin - Email: " + Email.Text.ToString(), boolDebug, strDebugLocation);
				// The second table (index 1) holds the matching user; one or more rows means the
				// credentials matched, and only row 0 is read.
				ds = bl.UserLogin(Email.Text.ToString(), Password.Text.ToString());
				blC.trace("  Rows.Count: " + ds.Tables[1].Rows.Count, boolDebug, strDebugLocation);
				if (ds.Tables[1].Rows.Count > 0)
				{
					Session["LoggedIn"] = true;
					Session["Version"] = CALRAZO.Common.ServerVersion;
					Session["UID"] = ds.Tables[1].Rows[0]["UID"].ToString();
					Session["CID"] = ds.Tables[1].Rows[0]["CID"].ToString();
					// Company ID "0" marks a JALVIRIO administrator; any other company ID leaves
					// this false.
					Session["JALVIRIOAdmin"] = (Session["CID"].ToString() == "0") ? true : false;
					CompanyNamenew = ds.Tables[1].Rows[0]["CompanyName"].ToString();
					Session["CompanyName"] = CompanyNamenew;

					Session["DisplayName"] = ds.Tables[1].Rows[0]["DisplayName"].ToString();
					Session["Administrator"] = ds.Tables[1].Rows[0]["Administrator"].ToString();
					Session["Company"] = ds.Tables[1].Rows[0]["Company"].ToString();
					Session["User"] = ds.Tables[1].Rows[0]["User"].ToString();
					Session["Group"] = ds.Tables[1].Rows[0]["Group"].ToString();
					Session["Report"] = ds.Tables[1].Rows[0]["Report"].ToString();
					// ReportViewer mirrors Report, and Service and ActiveDirectory both copy the
					// Administrator column rather than columns of their own.
					Session["ReportViewer"] = Session["Report"];
					Session["Documentation"] = true;
					Session["Service"] = ds.Tables[1].Rows[0]["Administrator"].ToString();
					Session["ActiveDirectory"] = ds.Tables[1].Rows[0]["Administrator"].ToString();

					// Parse License
					licPath = Assembly.GetExecutingAssembly().Location.Trim();
					// Cuts the assembly path at its last directory separator, so a path ending in
					// \bin\Web.dll keeps only the folder ending in \bin.
					intH = licPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar);
					licPath = licPath.Substring(0, intH);

					blC.trace("  ParseConsoleLicense", boolDebug, strDebugLocation);
					// The license is read from the XML file beside this page for the named product
					// and the user's company ID; a non-numeric CID makes int.Parse throw into the
					// catch below.
					parseSuccess = bl.ParseConsoleLicense(Server.MapPath("JALVIRIOConsoleLicense.xml"), "JALVIRIO Enterprise Managed Console", ref Tightbind, ref RFConsole, ref GSConsole, ref FCConsole, ref PWAudit, ref PWChanger, ref PWSync, ref SecureLogin, ref FormFiller, int.Parse(Session["CID"].ToString()), ref CompanyNamenew, ref Domain, ref ServerID, ref DBServer, ref Database, ref Numberofsystems, ref AMPaidTill, ref Notes, ref Key, ref Demo, boolDebug, strDebugLocation);
					blC.trace("  boolParse: " + parseSuccess, boolDebug, strDebugLocation);

					// Define the License Key signature, which is used to send license data to JALVIRIO
					Domainnew = blC.nz(IPGlobalProperties.GetIPGlobalProperties().DomainName, "").Trim();
					// When the host reports no DNS domain, the license's own domain is used, so
					// the domain comparison below passes on machines outside a domain.
					if (string.IsNullOrEmpty(Domainnew))
					{
						Domainnew = Domain;
					}

					// The ID generated for this server is later compared with the ServerID stored
					// in the license.
					ServerIDnew = blC.createID();
					connectionStringSetting = ConfigurationManager.ConnectionStrings["JALVIRIO"];
					// Adding 7 skips the length of "server="; the value runs up to the first
					// semicolon, so "server=" must be the first key in the JALVIRIO connection string.
					strlen = connectionStringSetting.ConnectionString.IndexOf("server=") + 7;
					strlen2 = connectionStringSetting.ConnectionString.IndexOf(";");
					DBServernew = connectionStringSetting.ConnectionString.Substring(strlen, strlen2 - strlen);
					// The database value runs up to the second semicolon, so database= must be the
					// second key, both keys in lower case; for "server=db1;database=App;uid=x"
					// strlen is 20, strlen2 becomes 12 + 10 = 22, the value's last character
					// (hence the + 1), and Databasenew is "App".
					strlen = connectionStringSetting.ConnectionString.IndexOf("database=") + 9;
					strlen2 = connectionStringSetting.ConnectionString.Substring(strlen2 + 1).IndexOf(";") + strlen2;
					Databasenew = connectionStringSetting.ConnectionString.Substring(strlen, strlen2 - strlen + 1);

					blC.trace("  GenerateSignature: " + (Tightbind ? "TB " : "") + (RFConsole ? "RFConsole " : "") + (GSConsole ? "GSConsole " : "") + (FCConsole ? "FCConsole " : "") + (PWAudit ? "PWAudit " : "") + (PWChanger ? "PWChanger " : "") + (PWSync ? "PWSync " : "") + (SecureLogin ? "SecureLogin " : "") + (FormFiller ? "FormFiller " : "") + " | " + CompanyNamenew + " | " + Domainnew + " | " + ServerIDnew + " | " + DBServernew + " | " + Databasenew + " | " + Numberofsystems + " | " + AMPaidTill + " | " + Key + " | " + Demo, boolDebug, strDebugLocation);
					// Built before the parse result is checked, so a signature of the live
					// environment exists even for an invalid file; the paid-till date is formatted
					// M/dd/yyyy.
					Session["LicData"] = bl.GenerateSignature(Tightbind, RFConsole, GSConsole, FCConsole, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, CompanyNamenew, Domainnew, ServerIDnew, DBServernew, Databasenew, Numberofsystems.ToString(), AMPaidTill.ToString("M/dd/yyyy"), Notes, Key, Demo);

					// An invalid file also sets g, so the expiry text follows this message and the
					// send button can appear.
					if (!parseSuccess)
					{
						strErr = "The license file has been edited and is no longer valid. Please contact Valrabex Systems to purchase the Production version or for more information regarding your license.";
						g = true;
					}
					else
					{
						// Set session variables from license	
						if (CompanyNamenew != Session["CompanyName"].ToString())
						{
							Session["CompanyName"] = CompanyNamenew;
						}
						
						Session["RFConsole"] = RFConsole;
						Session["GSConsole"] = GSConsole;
						Session["FCConsole"] = FCConsole;

						// A console's permissions from the user row apply only when the license
						// enables it; enabled values are stored as row strings and disabled ones
						// as bool false, so readers must handle both.
						if (bool.Parse(Session["RFConsole"].ToString()))
						{
							Session["RFFile"] = ds.Tables[1].Rows[0]["RFFile"].ToString();
							Session["TemplateBuilder"] = ds.Tables[1].Rows[0]["TemplateBuilder"].ToString();
						}
						else
						{
							Session["RFFile"] = false;
							Session["TemplateBuilder"] = false;
						}
						
						if (bool.Parse(Session["GSConsole"].ToString()))
						{
							Session["GSJob"] = ds.Tables[1].Rows[0]["GSJob"].ToString();
						}
						else
						{
							Session["GSJob"] = false;
						}
						
						if (bool.Parse(Session["FCConsole"].ToString()))
						{
							Session["FCFile"] = ds.Tables[1].Rows[0]["FCFile"].ToString();
						}
						else
						{
							Session["FCFile"] = false;
						}
						
						Session["CALCountValue"] = Numberofsystems;
						Session["AMPaidTillValue"] = AMPaidTill;
						Session["TrialLicense"] = false;

						blC.trace("  CompanyName: " + Session["CompanyName"] + " | AMPaidTillValue: " + (System.DateTime.Now < AMPaidTill) + " | Domain: " + (Domain == Domainnew) + " | ServerID: " + (ServerID == ServerIDnew) + " | DBServer: " + (DBServer == DBServernew) + " | Database: " + (Database == Databasenew), boolDebug, strDebugLocation);
                    	// A trial license only checks the paid-till date; any other license is
                    	// flagged when that date has passed or any of domain, server ID, database
                    	// server or database differs from the live value.
                    	if (Session["CompanyName"].ToString() == "JALVIRIOConsole_Trial")
						{
							Session["TrialLicense"] = true;
							// The comparison includes the time of day, so a paid-till value at
							// midnight counts as expired from the start of that day.
							if (System.DateTime.Now >= AMPaidTill)
							{
								g = true;
							}
						}
						else if ((System.DateTime.Now >= AMPaidTill) | (Domain != Domainnew) | (ServerID != ServerIDnew) | (DBServer != DBServernew) | (Database != Databasenew))
						{
							g = true;
						}
					}
				}
				else
				{
					// Wrong credentials add text without setting g, so no license message or send
					// button follows.
					strErr += "<br />Invalid UserName and/or Password. Please check your credentials and try again.";
				}

				//if expired, create error message specific to JALVIRIO Console License
				if (g)
				{
					strErr += "<br /> This software has expired or been moved to a different environment. Please contact Valrabex Systems to purchase the Production version or for more information regarding your license.";
					
					//display button so they can email license data to Valrabex for license extension
					if (!string.IsNullOrEmpty(blC.nz(Session["LicData"].ToString(), "")))
					{
						btnSendLicData.Visible = true;
					}
				}
			}
			catch (Exception ex)
			{
				blC.ProcessUnhandledException(ex, ref strErr);
			}
			finally
			{
				// Login completes only when no step added error text; a license failure keeps the
				// user here with the message shown.
				if (strErr != "")
				{
					valLogin.ErrorMessage = strErr;
					valLogin.IsValid = false;
				}
				else
				{
					// log user login
					blA.JALVIRIOUser("Login", int.Parse(Session["UID"].ToString()), int.Parse(Session["CID"].ToString()), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, false, false);

					Response.Redirect("/app");
				}
			}
		}

		protected void btnSendLicData_Click(object sender, EventArgs e)
		{
			// A local strErr, separate from the page field, receives the mail result by reference;
			// the label shows what nz returns for it, with the success text as fallback.
			object strErr = "";
			string body = null;
			lblInfo.Text = "";

			// The body carries the signature stored at login and the server version, with the
			// signature set apart by pipes.
			body = "License File String: | " + Session["LicData"] + " | " + Environment.NewLine + Environment.NewLine;
			body += "Version: " + Session["Version"] + Environment.NewLine;

			blC.SendMailMessage("segconsole@valrabex.com", "", "", "Valrabex Management Console - License File", body, ref strErr, "String", boolDebug, strDebugLocation);
			lblInfo.Text = blC.nz(strErr, "Data has been sent to Valrabex for License File Creation");
		}
	}
}
