/*
 * Copies contacts from one stored procedure into several MailChimp lists over its REST API, after
 * checking that the API key reaches the expected account. ImportCRMtoMailChimp drives the run, and
 * its result tables feed AddMailChimpUsers and DeleteMailChimpUsers. Those look up each email with
 * GetMailChimpUserID, then POST or DELETE a member. Every HTTP request goes through
 * CallMailChimpApi: callers parse its string as JSON for GET, or compare it with "True" for POST
 * and DELETE, and they wait on it synchronously through .Result. Most failures come back as false
 * results that are traced and mailed without stopping later steps; an exception reaching
 * ImportCRMtoMailChimp ends the run with a single alert.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Net;
using System.Net.Mail;
using System.Net.Http;
using System.Security.Cryptography;
using System.Web;
using System.Data;
using Newtonsoft.Json;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Threading.Tasks;

namespace CALRAZO
{
    /// <summary>
    /// Holds the API credential, the target list IDs and a Common helper for alert mail; the
    /// wrapper methods read the shared list IDs.
    /// </summary>
    public class ThirdParty
    {
        /// <summary>
        /// Sent by CallMailChimpApi as the Basic authorization value on every request.
        /// </summary>
        string mailChilpApiKey = "YOUR_MAILCHIMP_API_KEY";
        // The API's address, data centre "us8" unless the MailChimpAPI setting names another.
        string mailChimpApiUrl = System.Configuration.ConfigurationManager.AppSettings["MailChimpAPI"] ?? "https://us8.api.mailchimp.com/3.0/";
        
		/// <summary>
		/// Target of each result table: the lead list gets table 0 and loses table 1's emails, the
		/// account list gets table 1, the RF list gets table 2 and the GS list gets table 3.
		/// </summary>
		string MCLeadListID = "b3eba9b041", MCAccountListID = "b137346ebc", MCRFListID = "1513d7ca29", MCGSListID = "8cd4a2a16e";
        /// <summary>
        /// Used here only to format the alert recipient and send alert mail.
        /// </summary>
        Common blC = new Common();

		//---------------------------------
		public void ImportCRMtoMailChimp(bool boolDebug, string strDebugLocation)
		{
			try
			{
                //Get CRM List
                Common.trace("  jrLEADS_Select_RF8", boolDebug, strDebugLocation);
                Database db = DatabaseFactory.CreateDatabase("SplendidCRM");
                System.Data.Common.DbCommand cmd = db.GetStoredProcCommand("jrLEADS_Select_RF8");
				// Result sets are read by position (0 leads, 1 accounts, 2 RF, 3 GS), so the
				// procedure must keep returning them in this order.
				DataTable dtLeads = db.ExecuteDataSet(cmd).Tables[0];
                DataTable dtAccounts = db.ExecuteDataSet(cmd).Tables[1];
                Common.trace("   dtLeads.Count: " + dtLeads.Rows.Count + " | dtAccounts.Count: " + dtAccounts.Rows.Count, boolDebug, strDebugLocation);

				//Call Mailchimp API
                Common.trace("  CallMailChimpApi | / | GET | ", boolDebug, strDebugLocation);
                // A GET on the API root returns the account details; a non-success status makes
                // GetStringAsync throw into the outer catch.
                dynamic responseObject = JsonConvert.DeserializeObject(CallMailChimpApi("/","GET", "", boolDebug, strDebugLocation).Result);
                Common.trace("   responseObject.account_id: " + responseObject.account_id + " | responseObject.account_name: " + responseObject.account_name, boolDebug, strDebugLocation);

                //verify accountID
                var ok = "YOUR_MAILCHIMP_ACCOUNT_ID";
                bool isProduction = responseObject.account_id == ok;
                // if production verify account name too
                isProduction = isProduction && responseObject.account_name == "Valrabex Systems Inc.";
                // The account ID and the account name must both match, so a key for any other
                // account stops the run here before any list is changed.
                if (!isProduction)
                {
                    Common.trace("*** ERROR: Mail Chimp Account Not Found", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Mail Chimp Account Not Found", boolDebug, strDebugLocation);
                    return;
                }

                Common.trace("  FindMCLeadList", boolDebug, strDebugLocation);
                // A missing list is only reported; the add and delete steps for it still run
                // afterwards.
                if (FindMCLeadList(boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: List 'Lead' Not Found", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: List 'Lead' Not Found", boolDebug, strDebugLocation);
                }

                Common.trace("  FindMCAccountList", boolDebug, strDebugLocation);
                if (FindMCAccountList(boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: List 'Account' Not Found", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: List 'Account' Not Found", boolDebug, strDebugLocation);
                }

                // These counters are passed by ref and rise once per member successfully added or
                // deleted; they show up only in the traces.
                int RecCount = 0, RecDelete = 0, AccCount = 0;

                Common.trace("  AddMCLead", boolDebug, strDebugLocation);
                if (AddMCLead(dtLeads, ref RecCount, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: Add Leads", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Add Leads", boolDebug, strDebugLocation);
                }

                Common.trace("  DeleteMCLead", boolDebug, strDebugLocation);
                // Account emails are deleted from the lead list after leads are added and before
                // they go to the account list, so an email in both tables ends up only on the
                // account list.
                if (DeleteMCLead(dtAccounts, ref RecDelete, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: Delete Leads", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Delete Leads", boolDebug, strDebugLocation);
                }

                Common.trace("  AddMCAccount", boolDebug, strDebugLocation);
                if (AddMCAccount(dtAccounts, ref AccCount, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: Add Accounts", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Add Accounts", boolDebug, strDebugLocation);
                }
                
                Common.trace("  Add RoboForm to MC", boolDebug, strDebugLocation);
                int TotalCount = 0;
                if (FindMailChimpList(MCRFListID, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: List 'RF' Not Found", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: List 'RF' Not Found", boolDebug, strDebugLocation);
                }
                if (AddMailChimpUsers(db.ExecuteDataSet(cmd).Tables[2], MCRFListID, ref TotalCount, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: Add RF", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Add RF", boolDebug, strDebugLocation);
                }

                Common.trace("  Add GalraTro to MC", boolDebug, strDebugLocation);
                // Reset because AddMailChimpUsers adds onto the ref counter instead of starting
                // from zero.
                TotalCount = 0;
                if (FindMailChimpList(MCGSListID, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: List 'GS' Not Found", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: List 'GS' Not Found", boolDebug, strDebugLocation);
                }
                if (AddMailChimpUsers(db.ExecuteDataSet(cmd).Tables[3], MCGSListID, ref TotalCount, boolDebug, strDebugLocation) == false)
                {
                    Common.trace("*** ERROR: Add GS", boolDebug, strDebugLocation);
                    blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: Add GS", boolDebug, strDebugLocation);
                }
			}
			catch (Exception ex)
			{
				// Reached by anything not caught further down, such as a database error or a
				// network failure during a POST or DELETE, so the remaining steps are skipped.
				Common.trace("*** ERROR: " + ex.Message, boolDebug, strDebugLocation);
                blC.SendMailMessage("Console Service", blC.ProccessForEmail("console@alerts.example"), null, null, "Valrabex Console Service - MailChimp Import", "*** ERROR: " + ex.Message, boolDebug, strDebugLocation);
			}
		}

		/// <summary>
		/// This wrapper and the four that follow bind the generic helpers to the lead or account
		/// list ID.
		/// </summary>
		public bool AddMCLead(DataTable dtUsers, ref int RecCount, bool boolDebug = false, string strDebugLocation = "")
		{
			return AddMailChimpUsers(dtUsers, MCLeadListID, ref RecCount, boolDebug, strDebugLocation);
		}

		public bool DeleteMCLead(DataTable dtUsers, ref int RecCount, bool boolDebug = false, string strDebugLocation = "")
		{
			return DeleteMailChimpUsers(dtUsers, MCLeadListID, ref RecCount, boolDebug, strDebugLocation);
		}

		public bool AddMCAccount(DataTable dtUsers, ref int RecCount, bool boolDebug = false, string strDebugLocation = "")
		{
			return AddMailChimpUsers(dtUsers, MCAccountListID, ref RecCount, boolDebug, strDebugLocation);
		}

		public bool FindMCLeadList(bool boolDebug = false, string strDebugLocation = "")
		{
			return FindMailChimpList(MCLeadListID, boolDebug, strDebugLocation);
		}

		public bool FindMCAccountList(bool boolDebug = false, string strDebugLocation = "")
		{
			return FindMailChimpList(MCAccountListID, boolDebug, strDebugLocation);
		}

		/// <summary>
		/// Subscribes each row's EMAIL1 with FIRST_NAME and LAST_NAME, and skips emails already on
		/// the list without updating them. Returns false only when a lookup failed; a rejected POST
		/// is simply not counted.
		/// </summary>
		private bool AddMailChimpUsers(DataTable dtUsers, string ListID, ref int RecCount, bool boolDebug = false, string strDebugLocation = "")
		{
			Common.trace("  AddMailChimpUsers - dtUsers.Rows.Count: " + dtUsers.Rows.Count + " | ListID: " + ListID, boolDebug, strDebugLocation);
			bool retVal = true;
			foreach (DataRow user in dtUsers.Rows)
			{
                string userID = GetMailChimpUserID(user["EMAIL1"].ToString(), ListID, false, "");
				Common.trace("   GetMailChimpUserID - Email: " + user["EMAIL1"].ToString() + " | UserID: " + userID, boolDebug, strDebugLocation);
                // A failed lookup marks the whole result false, but the remaining rows are still
                // processed.
                if (userID == "ERROR")
				{
					retVal = false;
					continue;
				}
				else if (userID == "" || userID == null)
				{
					var json = "{\"email_address\":\"" + user["EMAIL1"].ToString() + "\",\"status\":\"subscribed\",\"merge_fields\":{\"FNAME\":\"" + user["FIRST_NAME"].ToString() + "\",\"LNAME\":\"" + user["LAST_NAME"].ToString() + "\"}}";
                    // For POST, CallMailChimpApi returns bool.ToString(), so success is exactly
                    // the string "True".
                    if (CallMailChimpApi("/lists/" + ListID + "/members", "POST", json, false, "").Result == "True")
					{
						RecCount++;
					}
				}
			}

			Common.trace("   complete: " + retVal + " | RecCount: " + RecCount.ToString(), boolDebug, strDebugLocation);
			return retVal;
		}

		/// <summary>
		/// Works like AddMailChimpUsers in reverse: it removes only the emails the lookup finds,
		/// ignores absent ones and counts the DELETE calls that succeed.
		/// </summary>
		private bool DeleteMailChimpUsers(DataTable dtUsers, string ListID, ref int RecCount, bool boolDebug = false, string strDebugLocation = "")
		{
			Common.trace("  DeleteMailChimpUsers - dtUsers.Rows.Count: " + dtUsers.Rows.Count + " | ListID: " + ListID, boolDebug, strDebugLocation);
			bool retVal = true;
			foreach (DataRow user in dtUsers.Rows)
			{
				string userID = GetMailChimpUserID(user["EMAIL1"].ToString(), ListID, false, "");
				Common.trace("   GetMailChimpUserID - Email: " + user["EMAIL1"].ToString() + " | UserID: " + userID, boolDebug, strDebugLocation);
                if (userID == "ERROR")
				{
					retVal = false;
					continue;
				}
				else if (userID != "" && userID != null)
				{
					// The member ID from the lookup becomes the last path segment of the member
					// resource being deleted.
					if (CallMailChimpApi("/lists/" + ListID + "/members/" + userID, "DELETE", "", false, "").Result == "True")
					{
						RecCount++;
					}
				}
			}

			Common.trace("   complete: " + retVal + " | RecCount: " + RecCount.ToString(), boolDebug, strDebugLocation);
			return retVal;
		}

		/// <summary>
		/// Returns the ID of the member whose email_address equals the email exactly, with case
		/// significant. Returns "" when no member matches and "ERROR" when the request or parsing
		/// throws. Each call fetches the members again, so a table of N rows costs N GETs.
		/// </summary>
		private string GetMailChimpUserID(string email, string ListID, bool boolDebug = false, string strDebugLocation = "")
		{
			Common.trace("  GetMailChimpUserID - email: " + email + " | ListID: " + ListID, boolDebug, strDebugLocation);
			string retVal = "";

			try
			{
                dynamic responseObject = JsonConvert.DeserializeObject(CallMailChimpApi("/lists/" + ListID + "/members", "GET", "", false, "").Result);
                // A response without a members array fails here at runtime and is turned into
                // "ERROR" by the catch.
                foreach (var user in responseObject.members)
				{
					if (user.email_address.ToString() == email)
					{
						retVal = user.id;
						break;
					}
				}
			}
			catch
			{
				retVal = "ERROR";
			}

			Common.trace("   foundUser: " + retVal, boolDebug, strDebugLocation);
			return retVal;
		}

		/// <summary>
		/// Returns true only when the list resource comes back with an id equal to ListID. A
		/// non-success status, such as an unknown list, makes GetStringAsync throw, and the catch
		/// turns that into false.
		/// </summary>
		private bool FindMailChimpList(string ListID, bool boolDebug = false, string strDebugLocation = "")
		{
			Common.trace("  FindMailChimpList - ListID: " + ListID, boolDebug, strDebugLocation);
			bool retVal = false;

			try
			{
                dynamic responseObject = JsonConvert.DeserializeObject(CallMailChimpApi("/lists/" + ListID, "GET", "", false, "").Result);
                if (responseObject.id == ListID)
                {
                    retVal = true;
                }
            }
			catch
			{
				retVal = false;
			}

			Common.trace("   foundList: " + retVal, boolDebug, strDebugLocation);
			return retVal;
		}
        
        //---------------------------
        public async Task<string> CallMailChimpApi(string method, string requestMethod="GET", string requestData = "", bool boolDebug = false, string strDebugLocation = "")
        {
            // The request URL is mailChimpApiUrl followed by method. GET returns the response
            // body, POST and DELETE return "True" or "False", and any other verb returns "FALSE",
            // which callers comparing with "True" treat as failure.
            Common.trace("  CallMailChimpApi | method: " + method + " | requestMethod: " + requestMethod + " | requestData: " + requestData, boolDebug, strDebugLocation); 

            string result;
            // Each call gets a new client carrying the Basic header, and the client is disposed
            // once the request completes.
            using (var client = new HttpClient())
            {
                client.DefaultRequestHeaders.Authorization = new System.Net.Http.Headers.AuthenticationHeaderValue("Basic", this.mailChilpApiKey);

                // The verb match is case-sensitive, so "get" falls through to the invalid-method
                // branch.
                if (requestMethod == "GET")
                {
                    // GetStringAsync throws on a non-success status, unlike PostAsync and
                    // DeleteAsync.
                    result = await client.GetStringAsync(mailChimpApiUrl + method);
                    Common.trace("   GetStringAsync - Result.Length: " + result.Length, boolDebug, strDebugLocation);
                    return result;
                }
                else if (requestMethod == "POST")
                {
                    var httpResponse = await client.PostAsync(mailChimpApiUrl + method, new StringContent(requestData, Encoding.UTF8, "application/json"));
                    Common.trace("   PostAsync - Result: " + httpResponse.IsSuccessStatusCode.ToString(), boolDebug, strDebugLocation);
                    return httpResponse.IsSuccessStatusCode.ToString();
                }
                else if (requestMethod == "DELETE")
                {
                    var httpResponse = await client.DeleteAsync(mailChimpApiUrl + method);
                    Common.trace("   DeleteAsync - Result: " + httpResponse.IsSuccessStatusCode.ToString(), boolDebug, strDebugLocation);
                    return httpResponse.IsSuccessStatusCode.ToString();
                }
                else
                {
                    Common.trace("*** ERROR: Invalid requestMethod", boolDebug, strDebugLocation);
                    return "FALSE";
                }
            }
        }
    }
}
