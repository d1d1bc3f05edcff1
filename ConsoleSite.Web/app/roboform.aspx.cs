/*
 * Sends every request for this page straight on to /app/roboform/files.
 */
using System;

namespace Web.app
{
    public partial class roboform : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            // Response.Redirect with one argument ends the response here, so nothing after this
            // line runs.
            Response.Redirect("/app/roboform/files");
        }
    }
}
