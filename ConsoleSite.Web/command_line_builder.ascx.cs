/*
 * On the first request only, fills the ddlConflicts drop-down from goodConstants.get.conflicts,
 * adding the items after any it already holds.
 */
using System;
using System.Web.UI.WebControls;

namespace Web
{
    public partial class command_line_builder : System.Web.UI.UserControl
    {
        public int index;

        protected void Page_Init(object sender, EventArgs e)
        {
            if (!IsPostBack)
            {
                object[] arr10 = goodConstants.get.conflicts;

                for (int i = 0; i < arr10.Length; i++)
                {
                    // The text is the element's ToString and the value is its array position, so
                    // the third entry gets value "2".
                    ListItem l = new ListItem(arr10[i].ToString(), i.ToString());
                    ddlConflicts.Items.Add(l);
                }
            }
        }

        protected void Page_Load(object sender, EventArgs e)
        {
           
        }
    }
}
