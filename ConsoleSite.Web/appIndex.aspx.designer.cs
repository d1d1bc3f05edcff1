namespace Web
{
    public partial class appIndex
    {
        protected global::System.Web.UI.WebControls.CustomValidator valAdmin;
        protected global::System.Web.UI.WebControls.Label lblInfo;
        protected global::System.Web.UI.WebControls.Label lblReleaseNotes;
        protected global::System.Web.UI.WebControls.Label lblCompany;
        protected global::System.Web.UI.WebControls.Label lblErrCompany;
        protected global::System.Web.UI.WebControls.Label lblActiveCAL;
        protected global::System.Web.UI.WebControls.Label lblExpirationDate;
        protected global::System.Web.UI.WebControls.Label lblErrExpirationDate;
        protected global::System.Web.UI.WebControls.Button btnSendLicData;
        protected global::System.Web.UI.WebControls.Button btnShowDashboard;
        protected global::System.Web.UI.WebControls.Panel pnlDashboard;
        protected global::System.Web.UI.WebControls.Label lblFreeSpace;
        protected global::System.Web.UI.WebControls.Label lblTotalSpace;
        protected global::System.Web.UI.WebControls.DropDownList ddlDiskSpaceFormat;
        protected global::System.Web.UI.WebControls.DropDownList ddlDriveNames;
        protected global::System.Web.UI.WebControls.Label lblActiveUsers;
        protected global::System.Web.UI.WebControls.Label lblRemainingUsers;
        protected global::System.Web.UI.WebControls.Label lblErrUser;
        protected global::System.Web.UI.WebControls.Label lblActiveGroups;
        protected global::System.Web.UI.WebControls.Label lblErrGroup;
        protected global::System.Web.UI.WebControls.Panel pnlRF;
        protected global::System.Web.UI.WebControls.Label lblActiveRFFile;
        protected global::System.Web.UI.WebControls.Label lblErrRFFile;
        protected global::System.Web.UI.WebControls.Panel pnlFuture;
        protected global::System.Web.UI.WebControls.Label lblActiveRFJob;
        protected global::System.Web.UI.WebControls.Label lblErrRFJob;
        protected global::System.Web.UI.WebControls.Label lblActiveRFTemplate;
        protected global::System.Web.UI.WebControls.Label lblErrRFTemplate;
        protected global::System.Web.UI.WebControls.Panel pnlGS;
        protected global::System.Web.UI.WebControls.Label lblActiveGSJob;
        protected global::System.Web.UI.WebControls.Label lblErrGSJob;
        protected global::System.Web.UI.WebControls.Label lblRecentGSJob;
        protected global::System.Web.UI.WebControls.Label lblErrRecentGSJob;
        protected global::System.Web.UI.WebControls.Label lblCurrentGSJob;
        protected global::System.Web.UI.WebControls.Label lblErrCurrentGSJob;
        protected global::System.Web.UI.WebControls.Label lblErrMissedGSJob;
        protected global::System.Web.UI.WebControls.Label lblErrCountGSJob;
    }
}
