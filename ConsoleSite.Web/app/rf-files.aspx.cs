/*
 * Code-behind for a page whose Page_Load does nothing, so loading the page triggers no server-side
 * logic in this class.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Data.SqlClient;

using System.Web.Services;
using BL;

namespace Web.app
{
    public partial class rf_files : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
        }
    }
}
