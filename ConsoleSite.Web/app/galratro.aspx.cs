/*
 * Redirects each request to /app/galratro/jobs, so this page never renders any content of its own.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


namespace Web.app
{
    public partial class galratro : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            Response.Redirect("/app/galratro/jobs");
        }
    }
}
