using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Web
{
    public partial class folder_builder : UserControl
    {
        /// <summary>
        /// Empty; control state comes from the markup and postback view state.
        /// </summary>
        protected void Page_Load(object sender, EventArgs e)
        {

        }
    }

}
