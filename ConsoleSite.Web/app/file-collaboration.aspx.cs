/*
 * Redirects every request to /app/file-collaboration/files, so this page never renders content of
 * its own and the response ends at the redirect.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using BL;

namespace Web.app
{
    public partial class file_collaboration : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
            Response.Redirect("/app/file-collaboration/files");
        }
    }
}
