namespace Web
{
    public partial class CorpWeb
    {
        protected global::System.Web.UI.HtmlControls.HtmlHead Head1;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
        protected global::System.Web.UI.HtmlControls.HtmlForm frmMaster;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder search;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder menu;
        protected global::System.Web.UI.WebControls.ValidationSummary valSummary;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder body;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder connect;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder footer;
        protected global::System.Web.UI.WebControls.Label lblCopyright;
        protected global::System.Web.UI.WebControls.Label lblVersion;
        protected global::System.Web.UI.WebControls.Panel pnlThankYou;
    }
}
