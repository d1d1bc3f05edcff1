namespace Web
{
    public partial class folder_builder
    {
        protected global::System.Web.UI.WebControls.Label lblFileSystemSelect;
        protected global::System.Web.UI.WebControls.DropDownList ddlFileSystem;
        protected global::System.Web.UI.WebControls.CheckBox chkAdvanced;
        protected global::System.Web.UI.WebControls.Label lblFileSystem;
        protected global::System.Web.UI.WebControls.Label lblFS_label;
        protected global::System.Web.UI.WebControls.TextBox txtFileSystem;
        protected global::System.Web.UI.WebControls.Panel pnlUserName;
        protected global::System.Web.UI.WebControls.Label Label1;
        protected global::System.Web.UI.WebControls.TextBox txtUserName;
        protected global::System.Web.UI.WebControls.Panel pnlPassword;
        protected global::System.Web.UI.WebControls.Label Label2;
        protected global::System.Web.UI.WebControls.TextBox txtPassword;
        protected global::System.Web.UI.WebControls.Panel pnlSecure;
        protected global::System.Web.UI.WebControls.CheckBox chkSecure;
        protected global::System.Web.UI.WebControls.Panel pnlUTF8;
        protected global::System.Web.UI.WebControls.CheckBox chkUTF8;
        protected global::System.Web.UI.WebControls.Panel pnlAdvanced;
        protected global::System.Web.UI.WebControls.Panel pnlCompress;
        protected global::System.Web.UI.WebControls.CheckBox chkCompressNTFS;
        protected global::System.Web.UI.WebControls.CheckBox chkUncompressNTFS;
        protected global::System.Web.UI.WebControls.Panel pnlFATNoReveal;
        protected global::System.Web.UI.WebControls.CheckBox chkFATNoReveal;
        protected global::System.Web.UI.WebControls.Panel pnlCanNotSetMod;
        protected global::System.Web.UI.WebControls.CheckBox chkCanNotSetMod;
        protected global::System.Web.UI.WebControls.Panel pnlWinInet;
        protected global::System.Web.UI.WebControls.CheckBox chkWinInet;
        protected global::System.Web.UI.WebControls.Panel pnlProxy;
        protected global::System.Web.UI.WebControls.CheckBox chkProxy;
        protected global::System.Web.UI.WebControls.Panel pnlDontCheckSSL;
        protected global::System.Web.UI.WebControls.CheckBox chkDontCheckSSL;
        protected global::System.Web.UI.WebControls.Panel pnlActiveFTP;
        protected global::System.Web.UI.WebControls.CheckBox chkActiveFTP;
        protected global::System.Web.UI.WebControls.Panel pnlMDTM;
        protected global::System.Web.UI.WebControls.CheckBox chkMDTM;
        protected global::System.Web.UI.WebControls.Panel pnlMLSDFileList;
        protected global::System.Web.UI.WebControls.CheckBox chkMLSDFileList;
        protected global::System.Web.UI.WebControls.Panel pnlImplicitFTPS;
        protected global::System.Web.UI.WebControls.CheckBox chkImplicitFTPS;
        protected global::System.Web.UI.WebControls.Panel pnlListLACommand;
        protected global::System.Web.UI.WebControls.CheckBox chkListLACommand;
        protected global::System.Web.UI.WebControls.Panel pnlHostBased;
        protected global::System.Web.UI.WebControls.CheckBox chkHostBased;
        protected global::System.Web.UI.WebControls.Panel pnlRedundancy;
        protected global::System.Web.UI.WebControls.CheckBox chkRedundancy;
        protected global::System.Web.UI.WebControls.Panel pnlServerSideEncryption;
        protected global::System.Web.UI.WebControls.CheckBox chkServerEncryption;
        protected global::System.Web.UI.WebControls.Panel pnlImportExportGoogle;
        protected global::System.Web.UI.WebControls.CheckBox chkImpExpGoogle;
        protected global::System.Web.UI.WebControls.Panel pnlAccessCtrl;
        protected global::System.Web.UI.WebControls.TextBox txtAccessPolicy;
        protected global::System.Web.UI.WebControls.Panel Panel1;
        protected global::System.Web.UI.WebControls.TextBox txtCertificate;
    }
}
