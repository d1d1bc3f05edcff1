namespace Web
{
    public partial class documentation
    {
        protected global::System.Web.UI.WebControls.CustomValidator valAdmin;
        protected global::System.Web.UI.WebControls.LinkButton btnReleaseNotes;
        protected global::System.Web.UI.WebControls.TextBox txtReleaseNotes;
        protected global::System.Web.UI.WebControls.Panel pnlRFConsoleDoc;
        protected global::System.Web.UI.WebControls.Panel pnlGSConsoleDoc;
        protected global::System.Web.UI.WebControls.Panel pnlRFLink;
        protected global::System.Web.UI.WebControls.Panel pnlGSLink;
        protected global::System.Web.UI.WebControls.Panel pnlRFDoc;
        protected global::System.Web.UI.WebControls.Panel pnlGSDoc;
    }
}
