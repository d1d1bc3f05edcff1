/*
 * Reads and writes company settings through the spJALVIRIOCompany procedure and copies directory
 * users into the user table through spJALVIRIOUser. JALVIRIOCompany encrypts two secret fields on
 * the way in and, for SELECT, returns a typed CompanyInfo table with those fields decrypted.
 * LoadUsersFromAD calls it for company 1. When EnableADLink is on, it reads the service account
 * from the web config, validates it, and caps new users at the CAL count that getNextString parses
 * from the license file. It writes each directory user through WriteUserRecord, which builds the
 * user's folder with genUserPath, and stamps every write in a run with one sync value that is then
 * passed to ADSyncDelete.
 */
using System;
using System.Web.UI.WebControls;
using System.Data;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.Configuration;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Security.Cryptography;
using System.Xml;
using CALRAZO;

namespace CALRAZO
{
// The tree calls this class CALRAZO.BL (the web service's TestGetADUsers).
public class BL
{
    /// <summary>
    /// Key handed to Encryption for the two company secrets that JALVIRIOCompany writes and reads
    /// back, and for the license package that LoadUsersFromAD decrypts.
    /// </summary>
    string EncKey = "ENCRYPTION_KEY_PLACEHOLDER";
    //-------------------------------------

    private bool IsDate(string inputDate)
    {
        DateTime dt;
        // Parsing uses the current thread culture, so the same text can pass on one server and
        // fail on another; null or empty text returns false.
        return DateTime.TryParse(inputDate, out dt);
    }

    //----------------------- JALVIRIOCompany

    public DataSet JALVIRIOCompany(string Action, int CID, string CompanyName = "", string DomainName = "", int RFLicCount = 0, bool RFAllowNoEnc = false, string RFMPRPath = "", string RFPVTPath = "", string RFPVTPass = "", string RFServerFilePath = "", string RFServerMP = "", string RFProcessedDate = "", int GSLicCount = 0, string DeletedDate = "", int DistArchive = 30, int ATID = 1, string TimeZone = "Eastern Standard Time", int OverwriteFiles = 0, bool CheckDeviceName = true, bool SendEmail = true, string FCCommand = "", int NumRetry = 0, int BackupCount = 0)
    {
    
        // The database is resolved by the configured name JALVIRIO through Enterprise Library's
        // DatabaseFactory. Every action sends the full parameter set, so a SELECT caller still
        // passes placeholder values for every field, as LoadUsersFromAD does.
        Database db = DatabaseFactory.CreateDatabase("JALVIRIO");
        DbCommand dbCommand = db.GetStoredProcCommand("spJALVIRIOCompany");
        
        db.AddInParameter(dbCommand, "Action", DbType.String, Action);
        db.AddInParameter(dbCommand, "CID", DbType.Int32, CID);
        db.AddInParameter(dbCommand, "CompanyName", DbType.String, CompanyName);
        db.AddInParameter(dbCommand, "DomainName", DbType.String, DomainName);
        db.AddInParameter(dbCommand, "RFLicCount", DbType.String, RFLicCount);
        db.AddInParameter(dbCommand, "RFAllowNoEnc", DbType.Boolean, RFAllowNoEnc);
        db.AddInParameter(dbCommand, "RFMPRPath", DbType.String, RFMPRPath);
        db.AddInParameter(dbCommand, "RFPVTPath", DbType.String, RFPVTPath);
        // Both secret fields are encrypted before being sent on every action, including SELECT,
        // even when the caller passes an empty string.
        db.AddInParameter(dbCommand, "RFPVTPass", DbType.String, Encryption.Encrypt(RFPVTPass, EncKey));
        db.AddInParameter(dbCommand, "RFServerFilePath", DbType.String, RFServerFilePath);
        db.AddInParameter(dbCommand, "RFServerMP", DbType.String, Encryption.Encrypt(RFServerMP, EncKey));
        // A date that does not parse is not sent as null; the parameter is left out of the call,
        // so the procedure's own default for it applies. Empty text, which LoadUsersFromAD passes,
        // is left out the same way.
        if(IsDate(RFProcessedDate)){
            db.AddInParameter(dbCommand, "RFProcessedDate", DbType.String, RFProcessedDate);
        }
        db.AddInParameter(dbCommand, "GSLicCount", DbType.String, GSLicCount);
        if(IsDate(DeletedDate)){
            db.AddInParameter(dbCommand, "DeletedDate", DbType.String, DeletedDate);
        }
        db.AddInParameter(dbCommand, "DistArchive", DbType.Int32, DistArchive);
        db.AddInParameter(dbCommand, "ATID", DbType.Int32, ATID);
        db.AddInParameter(dbCommand, "TimeZone", DbType.String, TimeZone);
        db.AddInParameter(dbCommand, "OverwriteFiles", DbType.Int32, OverwriteFiles);
        db.AddInParameter(dbCommand, "CheckDeviceName", DbType.Boolean, CheckDeviceName);
        db.AddInParameter(dbCommand, "SendEmail", DbType.Boolean, SendEmail);
        db.AddInParameter(dbCommand, "FCCommand", DbType.String, FCCommand);
        db.AddInParameter(dbCommand, "NumRetry", DbType.Int32, NumRetry);
        db.AddInParameter(dbCommand, "BackupCount", DbType.Int32, BackupCount);
        // ExecuteDataSet returns every result set; the first one holds the company rows.
        DataSet ds = db.ExecuteDataSet(dbCommand);

        // For SELECT, the raw first table is copied into a typed CompanyInfo table so that the two
        // secrets come back decrypted.
        if (Action == "SELECT")
        {
            DataTable dt = null;
            dt = new DataTable("CompanyInfo");
            DataRow Row = null;
            dt.Columns.Add(new DataColumn("CID", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("CompanyName", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("DomainName", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("RFLicCount", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("RFAllowNoEnc", System.Type.GetType("System.Boolean")));
            dt.Columns.Add(new DataColumn("RFMPRPath", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("RFPVTPath", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("RFPVTPass", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("RFServerFilePath", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("RFServerMP", System.Type.GetType("System.String")));
            // The two date columns take nulls. Below, they are copied as raw objects, so a DBNull
            // in the source stays null instead of becoming text.
            DataColumn colRFProcessedDate = new DataColumn("RFProcessedDate", System.Type.GetType("System.DateTime")); colRFProcessedDate.AllowDBNull = true;
            dt.Columns.Add(colRFProcessedDate);
            dt.Columns.Add(new DataColumn("GSLicCount", System.Type.GetType("System.Int32")));
            DataColumn colDeletedDate = new DataColumn("DeletedDate", System.Type.GetType("System.DateTime")); colDeletedDate.AllowDBNull = true;
            dt.Columns.Add(colDeletedDate);
            dt.Columns.Add(new DataColumn("DistArchive", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("ATID", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("TimeZone", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("OverwriteFiles", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("CheckDeviceName", System.Type.GetType("System.Boolean")));
            dt.Columns.Add(new DataColumn("SendEmail", System.Type.GetType("System.Boolean")));
            dt.Columns.Add(new DataColumn("FCCommand", System.Type.GetType("System.String")));
            dt.Columns.Add(new DataColumn("NumRetry", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("BackupCount", System.Type.GetType("System.Int32")));
            dt.Columns.Add(new DataColumn("EnableADLink", System.Type.GetType("System.Boolean")));
            int i;
            var loopTo = ds.Tables[0].Rows.Count - 1;
            DataRow OldRow = null;
            // Most values go through ToString and are converted back by the column type. For
            // example, an RFLicCount of 25 becomes "25" and is stored as the Int32 25.
            for (i = 0; i <= loopTo; i++)
            {
                Row = dt.NewRow();
                OldRow = ds.Tables[0].Rows[i];
                Row["CID"] = OldRow["CID"].ToString();
                Row["CompanyName"] = OldRow["CompanyName"].ToString();
                Row["DomainName"] = OldRow["DomainName"].ToString();
                Row["RFLicCount"] = OldRow["RFLicCount"].ToString();
                Row["RFAllowNoEnc"] = OldRow["RFAllowNoEnc"];
                Row["RFMPRPath"] = OldRow["RFMPRPath"].ToString();
                Row["RFPVTPath"] = OldRow["RFPVTPath"].ToString();
                // The decrypt step runs on every row. A value that cannot be decrypted throws out
                // of JALVIRIOCompany.
                Row["RFPVTPass"] = Encryption.Decrypt(OldRow["RFPVTPass"].ToString(), EncKey);
                Row["RFServerFilePath"] = OldRow["RFServerFilePath"].ToString();
                Row["RFServerMP"] = Encryption.Decrypt(OldRow["RFServerMP"].ToString(), EncKey);
                Row["RFProcessedDate"] = OldRow["RFProcessedDate"];
                Row["GSLicCount"] = OldRow["GSLicCount"].ToString();
                Row["DeletedDate"] = OldRow["DeletedDate"];
                Row["DistArchive"] = OldRow["DistArchive"];
                Row["ATID"] = OldRow["ATID"];
                Row["TimeZone"] = OldRow["TimeZone"];
                Row["OverwriteFiles"] = OldRow["OverwriteFiles"];
                Row["CheckDeviceName"] = OldRow["CheckDeviceName"];
                Row["SendEmail"] = OldRow["SendEmail"];
                Row["FCCommand"] = OldRow["FCCommand"];
                Row["NumRetry"] = OldRow["NumRetry"];
                Row["BackupCount"] = OldRow["BackupCount"];
                Row["EnableADLink"] = OldRow["EnableADLink"];
                dt.Rows.Add(Row);
            }

            // The new table is appended after the raw one, and then the raw one is removed. With a
            // single result set, CompanyInfo becomes Tables[0], which LoadUsersFromAD reads. If
            // removal is not allowed, both tables stay and Tables[0] remains the raw table.
            ds.Tables.Add(dt);
            if (ds.Tables.CanRemove(ds.Tables[0]))
                ds.Tables.Remove(ds.Tables[0]);
        }
        return ds;
    }

    /// <summary>
    /// Returns true once the pass over the company rows completes, even if directory sign-in failed
    /// or some user writes failed. Returns false for an empty configured user name or for any
    /// exception, which is traced.
    /// </summary>
    public bool LoadUsersFromAD(string strLiceFileLoc, string strConfigPath, bool boolDebug, string strDebugLocation){
        try{
            //---------- Get company settings

            DataTable dt = JALVIRIOCompany("SELECT", 1, "", "", 0, false, "", "", "", "", "", "", 0, "", 30, 1, "Eastern Standard Time", 0, true, true, "", 0, 0).Tables[0];
            Common.trace("  dt.Rows.Count: " + dt.Rows.Count, boolDebug, strDebugLocation);
            // i starts as the number of users already in the table and grows with each successful
            // insert; intCount is the licensed CAL count. The two are compared before every
            // insert.
            int i = 0;
            int intCount = 0;
            // One timestamp string, formatted in the thread culture at this point, is written on
            // every user in this run and later passed to ADSyncDelete, so the writes and the
            // clean-up share an identical value.
            string strADSync = System.DateTime.Now.ToString();
            foreach (DataRow row in dt.Rows)
            {
                // A null, empty or False EnableADLink keeps AD sync off.
                if (!System.Convert.ToBoolean(Common.nz(row["EnableADLink"].ToString(), "False")))
                {
                    Common.trace("  EnableADLink: OFF", boolDebug, strDebugLocation);
                }
                else
                {
                    Common.trace("  EnableADLink: ON", boolDebug, strDebugLocation);

                    //---------- Get AD Connection Entries

                    XmlDocument xmlDoc = null;
                    XmlNodeList m_nodelist = null;
                    string strADServer = "";
                    string strUserName = "";
                    string strPassword = "";
                    string strGroup = null;
                    // GetAllUsers is called once with page index 0 (intCurrentPageID - 1) and a
                    // page size of 100000, so only that first page is read.
                    int intCurrentPageID = 1;
                    int intMaximumResults = 100000;
                    int intTotalResults = 0;
                    xmlDoc = new XmlDocument();
                    // Clearing XmlResolver stops the loader from fetching external DTDs or
                    // entities while reading the config.
                    xmlDoc.XmlResolver = null;
                    xmlDoc.Load(strConfigPath);
                    // Children are read only when exactly one connectionStrings node exists; the
                    // entry named ADServer has its first seven characters dropped.
                    m_nodelist = xmlDoc.SelectNodes("/configuration/connectionStrings");
                    Common.trace("  XML | /configuration/connectionStrings", boolDebug, strDebugLocation);
                    foreach (XmlNode m_node in m_nodelist)
                    {
                        if (m_nodelist.Count == 1)
                        {
                            foreach (XmlNode childNode in m_node.ChildNodes)
                            {
                                switch (childNode.Attributes.GetNamedItem("name").Value)
                                {
                                    case "ADServer":
                                        strADServer = childNode.Attributes.GetNamedItem("connectionString").Value;
                                        strADServer = strADServer.Substring(7);
                                        Common.trace("   strADServer: " + strADServer, boolDebug, strDebugLocation);
                                        break;
                                }
                            }
                        }
                    }
                    // From a single providers node, the add entry named MembershipProvider
                    // supplies the service account name and password.
                    m_nodelist = xmlDoc.SelectNodes("/configuration/system.web/membership/providers");
                    Common.trace("  XML | /configuration/system.web/membership/providers | m_nodelist.Count:" + m_nodelist.Count, boolDebug, strDebugLocation);
                    foreach (XmlNode m_node in m_nodelist)
                    {
                        Common.trace("  m_node.ChildNodes.Count:" + m_node.ChildNodes.Count, boolDebug, strDebugLocation);
                        if (m_nodelist.Count == 1)
                        {
                            foreach (XmlNode childNode in m_node.ChildNodes)
                            {
                                Common.trace("  childNode.Name:" + childNode.Name, boolDebug, strDebugLocation);
                                if (childNode.Name == "add")
                                {
                                    if (childNode.Attributes.GetNamedItem("name").Value == "MembershipProvider")
                                    {
                                        strUserName = childNode.Attributes.GetNamedItem("connectionUsername").Value;
                                        Common.trace("   strUserName (pre-format):" + strUserName, boolDebug, strDebugLocation);
                                        if (strUserName.Trim() == "")
                                        {
                                            return false;
                                        }
                                        strUserName = strUserName.Substring(strUserName.IndexOf("\\") + 1) + "@" + strUserName.Substring(0, strUserName.IndexOf("\\"));
                                        strPassword = childNode.Attributes.GetNamedItem("connectionPassword").Value;
                                        Common.trace("   strUserName (post-format):" + strUserName + " | strPassword.Length:" + strPassword.Length, boolDebug, strDebugLocation);
                                    }
                                }
                            }
                        }
                    }

                    //--------------------------------------------------------------


                    Common.trace("  Membership.Providers('MembershipProvider').ValidateUser | strUserName: " + strUserName, boolDebug, strDebugLocation);
                    // The service account is checked before anything is read or written. On
                    // failure, the company row is traced and skipped, and the method still returns
                    // true.
                    if(Membership.Providers["MembershipProvider"].ValidateUser(strUserName, strPassword)){
                        Common.trace("  AD Auth Successful", boolDebug, strDebugLocation);
                        //---------- Count users in JALVIRIO database
                        Database db = DatabaseFactory.CreateDatabase("JALVIRIO");
                        DbCommand dbCommand = db.GetStoredProcCommand("spJALVIRIOUser");
                        db.AddInParameter(dbCommand, "Action", DbType.String, "SELECT");
                        db.AddInParameter(dbCommand, "UID", DbType.Int32, 0);
                        db.AddInParameter(dbCommand, "CID", DbType.Int32, 1);
                        DataTable dt1 = db.ExecuteDataSet(dbCommand).Tables[0];
                        // i is the row count from a SELECT for company 1 with no UserName
                        // parameter.
                        i = dt1.Rows.Count;
                        Common.trace("  spJALVIRIOUser | DBCount: " + i, boolDebug, strDebugLocation);
        
                        //---------- Get Count of CAL Licenses in JALVIRIOConsoleLicense.xml
                        System.Threading.Thread.CurrentThread.CurrentCulture = new System.Globalization.CultureInfo("en-US");
                        // Together with the line above, this fixes the thread culture to en-US for
                        // the rest of the thread. It affects Convert.ToInt32 and the culture-aware
                        // IndexOf in getNextString; strADSync was already formatted before the
                        // change.
                        System.Threading.Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo("en-US");
                        xmlDoc = new XmlDocument();
                        xmlDoc.XmlResolver = null;
                        xmlDoc.Load(strLiceFileLoc);
                        // The path has no leading slash, so it is matched from the document node
                        // down through the JALVIRIO root.
                        m_nodelist = xmlDoc.SelectNodes("JALVIRIO/Licenses/License");
                        Common.trace("  JALVIRIOConsoleLicense | m_nodelist.Count: " + m_nodelist.Count, boolDebug, strDebugLocation);
                        foreach (XmlNode m_node in m_nodelist)
                        {
                            // The license is read only when exactly one License node exists.
                            // Otherwise intCount stays 0 and every new directory user is refused
                            // below, because i >= 0 always holds.
                            if (m_nodelist.Count == 1)
                            {
                                Common.trace("  ProductValue: " + m_node.Attributes.GetNamedItem("product").Value + " | CompanyValue: " + m_node.Attributes.GetNamedItem("Company").Value, boolDebug, strDebugLocation);
                                // The first child's text is decrypted into fields separated by " |
                                // ". Seven getNextString calls step through them and only the
                                // seventh is kept and parsed as the CAL count; a non-numeric value
                                // throws, and the method returns false.
                                string strPackageString = Encryption.Decrypt(m_node.ChildNodes.Item(0).InnerText, EncKey);
                                int intInStrStart = 0;
                                int intInStrEnd = 0;
                                string strTemp = "";
                                for (int j = 1; j <= 7; j++)
                                {
                                    strTemp = getNextString(strPackageString, ref intInStrStart, ref intInStrEnd);
                                }
                                intCount = Convert.ToInt32(strTemp);
                                Common.trace("  CALCountValue: " + intCount, boolDebug, strDebugLocation);
                            }
                        }
                    
                        //---------- Write AD Users to JALVIRIO database
                        Common.trace("  Membership.Providers('MembershipProvider').GetAllUsers", boolDebug, strDebugLocation);
                        MembershipUserCollection users = Membership.Providers["MembershipProvider"].GetAllUsers(intCurrentPageID - 1, intMaximumResults, out intTotalResults);
                        foreach (MembershipUser objUser in users)
                        {
                            Common.trace("   objUser.UserName: " + objUser.UserName, boolDebug, strDebugLocation);
                            string strAction = "";
                            int intUID = 0;
                            string strDisplayName = "";
                            string strEmail = "";
                            string strRFMasterPassword = "";
                            string strGSPassword = "";
                            string strLastConnectDate = "";             
                            strGroup = "";
                            strUserName = (objUser.UserName.IndexOf("@") >= 0 ? objUser.UserName.Substring(0, objUser.UserName.IndexOf("@")) : objUser.UserName);
                            //---------- Check record in JALVIRIO database                        
                            dbCommand = db.GetStoredProcCommand("spJALVIRIOUser");
                            db.AddInParameter(dbCommand, "Action", DbType.String, "SELECT");
                            db.AddInParameter(dbCommand, "UID", DbType.Int32, 0);
                            db.AddInParameter(dbCommand, "CID", DbType.Int32, 1);
                            db.AddInParameter(dbCommand, "UserName", DbType.String, strUserName);
                            // A per-user SELECT with UserName decides whether this user is
                            // updated, inserted or skipped.
                            DataTable dtUser = db.ExecuteDataSet(dbCommand).Tables[0];
                            // With exactly one row, the user is updated only when DeletedDate is
                            // empty, and a row that has a DeletedDate leaves strAction empty so
                            // nothing is written. Zero rows, or more than one, fall to the insert
                            // branch.
                            if (dtUser.Rows.Count == 1)
                            {
                                if (dtUser.Rows[0]["DeletedDate"].ToString() == "")
                                {
                                    Common.trace("   Update Record", boolDebug, strDebugLocation);
                                    strAction = "UPDATE";
                                    intUID = int.Parse(dtUser.Rows[0]["UID"].ToString());
                                    strDisplayName = dtUser.Rows[0]["DisplayName"].ToString();
                                    strEmail = dtUser.Rows[0]["Email"].ToString();
                                    // strPassword held the service account password until
                                    // ValidateUser; from here it holds this user's stored console
                                    // password, passed back so that the update keeps it, like the
                                    // other stored fields.
                                    strPassword = dtUser.Rows[0]["ConsolePassword"].ToString();
                                    strRFMasterPassword = dtUser.Rows[0]["RFMasterPassword"].ToString();
                                    strGSPassword = dtUser.Rows[0]["GSPassword"].ToString();
                                    strLastConnectDate = dtUser.Rows[0]["LastConnectDate"].ToString();
                                }
                            }
                            else
                            {
                                Common.trace("  DBCount: " + i + " | CALCountValue: " + intCount, boolDebug, strDebugLocation);
                                // Example: with 48 users in the table and 50 licensed CALs, two
                                // new users are inserted and i reaches 50; each later new user is
                                // only traced as exceeding the count.
                                if (i >= intCount)
                                {
                                    Common.trace("*** Exceeded Record Count", boolDebug, strDebugLocation);
                                }
                                else
                                {
                                    Common.trace("   Insert Record", boolDebug, strDebugLocation);
                                    strAction = "INSERT";
                                    // New users get their user name as display name, and the
                                    // directory email as email or, when that is empty, the full
                                    // directory user name including any "@" suffix.
                                    strDisplayName = strUserName;
                                    strEmail = Common.nz(objUser.Email, objUser.UserName);
                                    strPassword = "dtkAUuSUtyKSUlSN+YqUWg=="; //----- Blank AD Password
                                }
                            }

                            //---------- Write User Record

                            if (strAction != "")
                            {
                                Common.trace("   WriteUserRecord - strAction: " + strAction + " | intUID: " + intUID + " | strUserName: " + strUserName + " | strDisplayName: " + strDisplayName + " | strEmail: " + strEmail + " | strPassword.Length: " + strPassword.Length + " | strGroup: " + strGroup + " | strRFMasterPassword.Length: " + strRFMasterPassword.Length + " | strGSPassword.Length: " + strGSPassword.Length + " | strLastConnectDate: " + strLastConnectDate + " ADSync: " + strADSync, boolDebug, strDebugLocation);
                                
                                // i grows only on a successful INSERT, so updates and failed
                                // writes do not use up the licensed count.
                                if (WriteUserRecord(strAction, intUID, strUserName, strDisplayName, strEmail, strPassword, strGroup, strRFMasterPassword, strGSPassword, strLastConnectDate, strADSync, boolDebug, strDebugLocation))
                                {
                                    if (strAction == "INSERT")
                                    {
                                        i += 1;
                                    }
                                }
                            }
                        }
                        //---------- Clean-Up AD Records no longer in AD
                        Common.trace("   Archive Users no longer in AD", boolDebug, strDebugLocation);
                        // Runs once per enabled company row after all users are written, using the
                        // same strADSync value that was written on each user in this run.
                        db = DatabaseFactory.CreateDatabase("JALVIRIO");
                        dbCommand = db.GetStoredProcCommand("spJALVIRIOUser");
                        db.AddInParameter(dbCommand, "Action", DbType.String, "ADSyncDelete");
                        db.AddInParameter(dbCommand, "UID", DbType.Int32, 0);
                        db.AddInParameter(dbCommand, "CID", DbType.Int32, 1);
                        db.AddInParameter(dbCommand, "ADSync", DbType.String, strADSync);
                        db.ExecuteDataSet(dbCommand);
                    }
                    else
                    {
                        Common.trace("*** AD Auth Failed", boolDebug, strDebugLocation);
                    }
                }
            }
            return true;
        }
        catch(Exception ex)
        {
            Common.trace("*** Unexpected Error: " + ex.Message, boolDebug, strDebugLocation);
    		
            return false;
        }
    }

    //---------- WriteUserRecord
    private bool WriteUserRecord(string strAction, int intUID, string strUserName, string strDisplayName, string strEmail, string strPassword, string strGroup, string strRFMasterPassword, string strGSPassword, string strLastConnectDate, string ADSync, bool boolDebug, string strDebugLocation)
    {
        try
        {
            // Always writes to company 1 with GIDs "FALSE" and ATID 0; LastConnectDate is left out
            // when empty. RFDataPath is rebuilt by genUserPath on every write, which runs its own
            // query and may create a folder. Any exception, including one from genUserPath, is
            // traced and returns false, so LoadUsersFromAD moves on to the next user.
            Database db = DatabaseFactory.CreateDatabase("JALVIRIO");
            DbCommand dbCommand = db.GetStoredProcCommand("spJALVIRIOUser");
            db.AddInParameter(dbCommand, "Action", DbType.String, strAction);
            db.AddInParameter(dbCommand, "UID", DbType.Int32, intUID);
            db.AddInParameter(dbCommand, "CID", DbType.Int32, 1);
            db.AddInParameter(dbCommand, "UserName", DbType.String, strUserName);
            db.AddInParameter(dbCommand, "DisplayName", DbType.String, strDisplayName);
            db.AddInParameter(dbCommand, "Email", DbType.String, strEmail);
            db.AddInParameter(dbCommand, "ConsolePassword", DbType.String, strPassword);
            db.AddInParameter(dbCommand, "RFDataPath", DbType.String, genUserPath(1, strUserName));
            db.AddInParameter(dbCommand, "RFMasterPassword", DbType.String, strRFMasterPassword);
            db.AddInParameter(dbCommand, "GSPassword", DbType.String, strGSPassword);
            db.AddInParameter(dbCommand, "GIDs", DbType.String, "FALSE");
            db.AddInParameter(dbCommand, "ADSync", DbType.String, ADSync);
            if(strLastConnectDate != "")
                db.AddInParameter(dbCommand, "LastConnectDate", DbType.String, strLastConnectDate);
            db.AddInParameter(dbCommand, "ATID", DbType.Int32, 0);
            db.ExecuteDataSet(dbCommand);
            return true;
        }
        catch(Exception ex)
        {
            Common.trace("*** WriteUserRecord Failed: " + ex.Message, boolDebug, strDebugLocation);
            return false;
        }
    }

    /// <summary>
    /// Derives a user's data folder from the first user row returned for company 1: that row's
    /// RFDataPath, with its user name replaced by strUserName.
    /// </summary>
    public string genUserPath(int CID, string strUserName)
    {
        DataSet ds = new DataSet();
        string strUserPath = null;
        int int_char_count = 0;
        int int_calc_lofw = 0;
        Database db = DatabaseFactory.CreateDatabase("JALVIRIO");
        DbCommand dbCommand = db.GetStoredProcCommand("spJALVIRIOUser");
        db.AddInParameter(dbCommand, "Action", DbType.String, "SELECT");
        db.AddInParameter(dbCommand, "UID", DbType.Int32, 0);
        db.AddInParameter(dbCommand, "CID", DbType.Int32, 1);
        ds = db.ExecuteDataSet(dbCommand);
        // An empty user table makes Rows[0] throw here.
        strUserPath = ds.Tables[0].Rows[0]["RFDataPath"].ToString();
        // Counts how often the row's user name occurs in its path, overlapping matches included,
        // by testing every suffix. Example: D:\Data\alice\ with user alice gives a count of 1 and
        // an index of 8, so bob yields D:\Data\bob\. Likewise, D:\Data\alice\alice\ gives a count
        // of 2 and yields D:\Data\bob\bob\.
        int_char_count = strUserPath.Select((c, i) => strUserPath.Substring(i)).Count(sub => sub.StartsWith(ds.Tables[0].Rows[0]["UserName"].ToString()));
        int_calc_lofw = strUserPath.IndexOf(ds.Tables[0].Rows[0]["UserName"].ToString());
        strUserPath = strUserPath.Substring(0, int_calc_lofw);
        for (int i = 1; i <= int_char_count; i++)
            strUserPath = strUserPath + strUserName + "\\";
        // The folder is created when missing, so calling this changes the file system as well as
        // returning the path.
        if (!System.IO.Directory.Exists(strUserPath))
            System.IO.Directory.CreateDirectory(strUserPath);
        return strUserPath;
    }

    /// <summary>
    /// Returns the trimmed field that starts three characters after intInStrEnd and runs to the
    /// next " | ", and moves both indexes so the next call continues from there. Starting from 0,
    /// "H | A | B | " yields "A" (start 3, end 5) and then "B" (start 8, end 9). A field with no "
    /// | " after it makes IndexOf return -1, and Substring throws.
    /// </summary>
    public string getNextString(string strString, ref int intInStrStart, ref int intInStrEnd)
    {
        intInStrStart = intInStrEnd + 3;
        intInStrEnd = strString.IndexOf(" | ", intInStrStart, StringComparison.CurrentCulture);
        string getNextStringRet = strString.Substring(intInStrStart, intInStrEnd - intInStrStart).Trim();
        return getNextStringRet;
    }

}
}
