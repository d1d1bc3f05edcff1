using System;
using System.Configuration;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using BL;
using CALRAZO;

namespace Web
{
    public partial class CorpWeb : System.Web.UI.MasterPage
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            JALVIRIOCompany bl = new JALVIRIOCompany();

            Session["Version"] = Common.ServerVersion;

              //To display Thank You
              if (Session["ThankYou"] != null)
              {
                   // Clearing the flag before showing the panel means the thank-you message
                   // appears on a single request only.
                   Session["ThankYou"] = null;
                   pnlThankYou.Visible = true;
              }
              

            //Script Segment - START
            lblCopyright.Text = "<br />Copyright &copy; 1999 - " + DateTime.Now.Year.ToString() + " Valrabex Systems. All rights reserved.";
            lblVersion.Text = "Version " + Session["Version"].ToString();
            if ((System.Configuration.ConfigurationManager.AppSettings["GSOnlineAPI"] == "http://console.example/API/")) { bl.SetAnalytics(this.Page.ClientScript) ; }
            //Script Segment - END

            }


    }
}
