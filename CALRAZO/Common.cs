/*
 * Shared helpers for the web app. BL uses the static nz and trace, while instances provide text
 * escaping, client address lookup, email checks, SMTP sending and an HTTP form POST. trace appends
 * a timestamped line to a log file only when its debug flag is set, and traceAlt forwards to it
 * for instance members such as SendMailMessage. ProccessForEmail, GetIPAddress and SendMailMessage
 * read HttpContext.Current and so need a live request.
 */
using System;
using System.IO;
using System.Web;
using System.Data;
using System.Data.Sql;
using System.Data.SqlClient;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Net;
using System.Net.Mail;
using System.Net.Mime;
using System.Web.Configuration;
using System.Net.Configuration;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace CALRAZO
{
    public class Common
    {
        public static string ServerVersion = "2.9.6";

        /// <summary>
        /// Null or empty input returns replace; for example, nz(null, "False") and nz("", "False")
        /// both give "False", while "True" passes through unchanged.
        /// </summary>
        public static string nz(string val, string replace = "")
        {
            if (string.IsNullOrEmpty(val))
            {
                return replace;
            }
            if (val.Length == 0)
            {
                return replace;
            }
            return val;
        }

        /// <summary>
        /// Null or empty input gives an empty string. Otherwise, backslash escapes are removed, the
        /// text is trimmed, each double quote is doubled, and every CR or LF is replaced with a
        /// space, so "a\r\nb" gives "a  b" with two spaces.
        /// </summary>
        public String Procc(string strText)
        {
            if (strText == null | strText == "")
            {
                return "";
            }
            else
            {
                return Regex.Replace(StripSlashes(strText).Trim().Replace("\"", "\"\""), "[\n\r]", " ");
            }
        }

        /// <summary>
        /// Null gives an empty string. Otherwise, the unescaped, trimmed text is HTML-encoded
        /// through the current request's server utility.
        /// </summary>
        public String ProccessForEmail(string strText)
        {
            if (strText == null)
            {
                return "";
            }
            else
            {
                return HttpContext.Current.Server.HtmlEncode(StripSlashes(strText).Trim());
            }
        }

        public string StripSlashes(string InputTxt)
        {
            string strRet = InputTxt;
            // A null input makes Regex.Replace throw ArgumentNullException; the message goes to
            // the console and the input is returned as it came.
            try
            {
                // Removes the backslash in front of escaped characters.
                strRet = Regex.Replace(InputTxt, @"(\\)([\000\010\011\012\015\032\042\047\134\140])", "$2");
            }
            catch (System.Exception ex)
            {
                Console.WriteLine(ex.Message);
            }
            return strRet;
        }

        public String GetIPAddress()
        {
            HttpContext context = HttpContext.Current;

            string ipAddress = context.Request.ServerVariables["HTTP_X_FORWARDED_FOR"];

            if (!string.IsNullOrEmpty(ipAddress))
            {

                string[] addresses = ipAddress.Split(',');
                if (addresses.Length != 0)
                {
                    return addresses[0];
                }

            }

            return context.Request.ServerVariables["REMOTE_ADDR"];
        }

        public bool IsValidEmail(string email)
        {
            try
            {
                // The MailAddress constructor throws on null, empty or malformed text, which maps
                // to false; the created object itself is not used.
                var addr = new System.Net.Mail.MailAddress(email);
                return true;
            }
            catch
            {
                return false;
            }
        }

        public bool SendMailMessage(string strDisplayName, string strTo, string strCC, string strBCC, string strSubject, string strBody, bool boolDebug = false, string strDebugLocation = "")
        {
            // Any failure, from reading the configuration to the send itself, is traced and yields
            // false.
            bool boolSent = true;
            traceAlt("    SendMailMessage", boolDebug, strDebugLocation);
            try
            {
                MailSettingsSectionGroup mailSettings = null;

                var msg = new MailMessage();
                var smtp = new SmtpClient();

                // The sender address comes from system.net/mailSettings in the web configuration
                // at the current request's application path. To, CC and BCC each take a single
                // address, and CC and BCC are skipped when null or empty.
                mailSettings = (MailSettingsSectionGroup)WebConfigurationManager.OpenWebConfiguration(HttpContext.Current.Request.ApplicationPath).GetSectionGroup("system.net/mailSettings");
                msg.From = new MailAddress(mailSettings.Smtp.From.ToString(), strDisplayName);
                msg.To.Add(new MailAddress(strTo));
                if (strCC != null & strCC != string.Empty) { msg.CC.Add(new MailAddress(strCC)); }
                if (strBCC != null & strBCC != string.Empty) { msg.Bcc.Add(new MailAddress(strBCC)); }
                msg.Subject = strSubject;
                msg.Body = strBody;
                msg.IsBodyHtml = true;
                msg.Priority = MailPriority.Normal;

                smtp.DeliveryMethod = SmtpDeliveryMethod.Network;

                traceAlt("     Send", boolDebug, strDebugLocation);
                smtp.Send(msg);
            }
            catch (Exception ex)
            {
                traceAlt("*** Error: " + ex.Message, boolDebug, strDebugLocation);
                boolSent = false;
            }
            traceAlt("     boolSent: " + boolSent, boolDebug, strDebugLocation);
            return boolSent;
        }

        public bool GateWayConnect(string strProtocol, string strHost, string strPath, int nPort, bool bGetResponce, string strPost, ref string strMsg, ref string strBody)
        {
            try
            {

                // These ServicePointManager settings are process-wide and are set again on every
                // call, so they apply to every HTTP connection the application makes afterwards.
                // TCP keep-alive is switched off.
                ServicePointManager.DefaultConnectionLimit = 200;
                ServicePointManager.MaxServicePointIdleTime = 2000;
                ServicePointManager.MaxServicePoints = 1000;

                // SET TCP KEEP-ALIVE
                ServicePointManager.SetTcpKeepAlive(false, 0, 0);

                strMsg = "";

                // Encode the POST data.

                UTF8Encoding encoding = new UTF8Encoding();
                byte[] postData = encoding.GetBytes(strPost);

                // Get a ConnectionObject and HTTPWebRequest.
                HttpWebRequest HttpWReq = (HttpWebRequest)WebRequest.Create(strProtocol + strHost + strPath);

                // Complete the Connection Object Construction

                HttpWReq.Method = "POST";
                // The request goes out as an HTTP/1.0 form POST to protocol, host and path joined
                // as given, with the Host header set to strHost.
                HttpWReq.ProtocolVersion = HttpVersion.Version10;
                HttpWReq.Host = strHost;
                HttpWReq.ContentType = "application/x-www-form-urlencoded";
                HttpWReq.ContentLength = postData.Length;
                HttpWReq.Accept = "*/*";


                // POST the data.
                Stream newStream = HttpWReq.GetRequestStream();
                newStream.Write(postData, 0, postData.Length);
                newStream.Close();

                // The response confirms success. Its body is read into strBody when bGetResponce
                // is set, and the response is always closed.
                using (HttpWebResponse HttpWResp = (HttpWebResponse)HttpWReq.GetResponse())
                {
                    if (bGetResponce)
                    {
                        using (StreamReader sr = new StreamReader(HttpWResp.GetResponseStream()))
                        {
                            strBody = sr.ReadToEnd();
                        }
                    }
                }


            }
            catch (Exception ex)
            {
                // Any exception, including the WebException that GetResponse throws for an error
                // status, is reported through strMsg and returns false. strBody keeps its previous
                // value unless a body was read.
                strMsg = "Error posting to gateway: " + ex.Message;
                return false;
            }
            return true;
        }


        /// <summary>
        /// Does nothing unless boolDebug is set; each logged line starts with the current local
        /// time.
        /// </summary>
        public static void trace(string message, bool boolDebug, string strDebugLocation)
        {
            if (boolDebug)
            {
                message = System.DateTime.Now.ToString() + ": " + message;

                string strDebugTempPath = strDebugLocation;
                if (string.IsNullOrEmpty(strDebugTempPath))
                {
                    strDebugTempPath = System.IO.Path.GetTempPath();
                }
                // This appends to JALVIRIOConsole.log under the given folder, or the temp path if none
                // is given. The file is opened and closed on every call, and concurrent writers
                // can throw.
                strDebugTempPath = strDebugTempPath + "\\\\JALVIRIOConsole.log";
                StreamWriter sw = new StreamWriter(strDebugTempPath, true);
                sw.WriteLine(message);
                sw.Close();
                sw = null;
            }
        }

        /// <summary>
        /// Instance form of trace, used by SendMailMessage.
        /// </summary>
        public void traceAlt(string message, bool boolDebug, string strDebugLocation)
        {
            trace(message, boolDebug, strDebugLocation);
        }
    }
}
