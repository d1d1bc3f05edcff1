/*
 * Sets the master page's login label on every load to a raw HTML anchor whose address comes from
 * the RFOnlineAPI app setting.
 */
using System;
using System.Configuration;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using BL;

namespace Web
{
    public partial class Console : System.Web.UI.MasterPage
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            JALVIRIOCommon blC = new JALVIRIOCommon();

            // The text /login is appended straight after the base address, so a setting that ends
            // in a slash yields a double slash.
            lblRFOnlineLogin.Text = "<a href='" + blC.nz(ConfigurationManager.AppSettings["RFOnlineAPI"], "https://online.roboform.com") + "/login' class='qflia' target='_blank'>RF EVERYWHERE LOGIN</a>";
        }
    }
}
