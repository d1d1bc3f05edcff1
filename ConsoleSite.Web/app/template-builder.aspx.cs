/*
 * Page_Load is empty, so this page runs no server-side code on load.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


namespace Web.app
{
    public partial class template_builder : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
        }
    }
}
