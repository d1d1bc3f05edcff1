/*
 * Sends every request for this page straight to /app, so nothing here ever renders.
 */
using System;
using System.Web;
using System.Web.UI;

namespace Web.app
{
    public partial class admin_tools : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            Response.Redirect("/app");
        }
    }
}
