/*
 * Code-behind whose Page_Load does nothing when the page loads.
 */
using System;
using System.Web.UI;


namespace Web.app
{
    public partial class export_data : System.Web.UI.Page
    {
        protected void Page_Load(object sender, EventArgs e)
        {
        }
    }
}
