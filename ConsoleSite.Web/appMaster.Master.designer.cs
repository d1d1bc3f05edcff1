namespace Web
{
    public partial class appMaster
    {
        protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
        protected global::System.Web.UI.WebControls.Label lblDisplayName;
        protected global::System.Web.UI.WebControls.CustomValidator valJALVIRIOConsole;
        protected global::System.Web.UI.WebControls.DropDownList ddlCompanyList;
        protected global::System.Web.UI.WebControls.LinkButton btnLogout;
        protected global::System.Web.UI.WebControls.HyperLink lnkCompany;
        protected global::System.Web.UI.WebControls.HyperLink lnkUser;
        protected global::System.Web.UI.WebControls.HyperLink lnkGroup;
        protected global::System.Web.UI.WebControls.HyperLink lnkRoboForm;
        protected global::System.Web.UI.WebControls.HyperLink lnkGalraTro;
        protected global::System.Web.UI.WebControls.Panel pnlFileCollab;
        protected global::System.Web.UI.WebControls.HyperLink lnkFileCollab;
        protected global::System.Web.UI.WebControls.HyperLink lnkReport;
        protected global::System.Web.UI.WebControls.Label lblInfo;
        protected global::System.Web.UI.WebControls.ContentPlaceHolder body;
        protected global::System.Web.UI.WebControls.HyperLink lnkAdminTools;
        protected global::System.Web.UI.HtmlControls.HtmlAnchor lnkAdminUser;
        protected global::System.Web.UI.WebControls.HyperLink lnkUserBulkImport;
        protected global::System.Web.UI.HtmlControls.HtmlAnchor lnkAdminRoboForm;
        protected global::System.Web.UI.WebControls.HyperLink lnkUserUploadENP;
        protected global::System.Web.UI.WebControls.HyperLink lnkRoboFormImport;
        protected global::System.Web.UI.WebControls.HyperLink lnkRoboFormExport;
    }
}
