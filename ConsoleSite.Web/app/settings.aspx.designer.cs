namespace Web.app
{
    public partial class settings
    {
        protected global::System.Web.UI.ScriptManager smMain;
        protected global::System.Web.UI.WebControls.CustomValidator valAdmin;
        protected global::System.Web.UI.WebControls.Label lblInfo;
        protected global::AjaxControlToolkit.TabContainer tabContainer;
        protected global::AjaxControlToolkit.TabPanel tabGeneral;
        protected global::System.Web.UI.WebControls.Panel pnlPassword;
        protected global::System.Web.UI.WebControls.Label lblFilePassword;
        protected global::System.Web.UI.WebControls.TextBox txtRFFileName;
        protected global::System.Web.UI.WebControls.TextBox passwordField;
        protected global::System.Web.UI.WebControls.Button btnConfirmPass;
        protected global::System.Web.UI.WebControls.Button btnCancelPass;
        protected global::System.Web.UI.WebControls.TextBox CID;
        protected global::System.Web.UI.WebControls.TextBox CompanyName;
        protected global::System.Web.UI.WebControls.TextBox DomainName;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqDomainName;
        protected global::System.Web.UI.WebControls.Label lblDomainValid;
        protected global::System.Web.UI.WebControls.DropDownList ddlTimeZone;
        protected global::System.Web.UI.WebControls.Label lblServerTime;
        protected global::System.Web.UI.WebControls.Label lblMyTime;
        protected global::System.Web.UI.WebControls.TextBox DistArchive;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqDistArchive;
        protected global::System.Web.UI.WebControls.DropDownList ddlAuthType;
        protected global::AjaxControlToolkit.TabPanel tabRoboForm;
        protected global::System.Web.UI.WebControls.DropDownList ddlRFAllowNoEnc;
        protected global::System.Web.UI.WebControls.TextBox RFMPRPath;
        protected global::System.Web.UI.WebControls.FileUpload UploadPUB;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqMPRPath;
        protected global::System.Web.UI.WebControls.Label lblRFMPRPathValid;
        protected global::System.Web.UI.WebControls.TextBox RFPVTPath;
        protected global::System.Web.UI.WebControls.FileUpload UploadPVT;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqPVTPath;
        protected global::System.Web.UI.WebControls.Label lblRFPVTPathValid;
        protected global::System.Web.UI.WebControls.TextBox RFPVTPass;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqPVTPass;
        protected global::System.Web.UI.WebControls.Label lblRFPVTPassValid;
        protected global::System.Web.UI.WebControls.TextBox RFServerFilePath;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqServerFilePath;
        protected global::System.Web.UI.WebControls.Label lblRFServerFilePathValid;
        protected global::System.Web.UI.WebControls.TextBox RFServerMP;
        protected global::System.Web.UI.WebControls.RequiredFieldValidator reqServerMP;
        protected global::System.Web.UI.WebControls.Label lblRFServerMPValid;
        protected global::System.Web.UI.WebControls.CheckBox OverwriteFiles;
        protected global::AjaxControlToolkit.TabPanel tabGalraTro;
        protected global::System.Web.UI.WebControls.CheckBox chkCheckDeviceName;
        protected global::System.Web.UI.WebControls.CheckBox chkSendEmail;
        protected global::AjaxControlToolkit.TabPanel tabFileCollaboration;
        protected global::System.Web.UI.WebControls.TextBox txtFCCommand;
        protected global::System.Web.UI.WebControls.TextBox txtNumRetry;
        protected global::System.Web.UI.WebControls.TextBox txtBackupCount;
        protected global::AjaxControlToolkit.TabPanel tabTestSettings;
        protected global::System.Web.UI.WebControls.TextBox txtConnectionString;
        protected global::System.Web.UI.WebControls.TextBox txtConnectionUserName;
        protected global::System.Web.UI.WebControls.TextBox txtConnectionPassword;
        protected global::System.Web.UI.WebControls.Button btnTestAD;
        protected global::System.Web.UI.WebControls.Label lblTestAD;
        protected global::System.Web.UI.WebControls.TextBox txtSMTPHost;
        protected global::System.Web.UI.WebControls.TextBox txtEmail;
        protected global::System.Web.UI.WebControls.Button btnSendEmail;
        protected global::System.Web.UI.WebControls.Label lblSendEmail;
        protected global::System.Web.UI.WebControls.Button btnValidate;
        protected global::System.Web.UI.WebControls.Button btnSave;
        protected global::System.Web.UI.WebControls.Button btnCancel;
    }
}
