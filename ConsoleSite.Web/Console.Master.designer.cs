namespace Web
{
    public partial class Console
    {
        protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
        protected global::System.Web.UI.WebControls.Label lblRFOnlineLogin;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder body;
    }
}
