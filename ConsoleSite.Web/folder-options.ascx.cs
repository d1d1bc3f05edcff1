using System.Web.UI;
using System.Web.UI.WebControls;

namespace Web.galratro
{
    /// <summary>
    /// The options of one side of a GalraTro job (~/UserControls/folder-options.ascx); the command
    /// line builder reads them by their IDs.
    /// </summary>
    public partial class folder_options : UserControl
    {
        protected CheckBox chkSafeCopy;
        protected CheckBox chkNoGSData;
        protected CheckBox chkNoListFolder;
        protected CheckBox chkEncryptBodies;
        protected CheckBox chkEncryptName;
        protected Label lblEncryptPassword;
        protected TextBox txtEncryptPassword;
    }
}
