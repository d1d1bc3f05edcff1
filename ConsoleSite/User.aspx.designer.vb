Partial Public Class Admin_User

    '''<summary>
    '''smMain control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents smMain As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''valUser control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valUser As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''lblInfo control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''grdList control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents grdList As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''ddlPageSize control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlPageSize As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lblCount control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCount As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnNew control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnNew As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSyncAll control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSyncAll As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''FilterList control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FilterList As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnFilterList control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFilterList As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlList control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlList As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''btnRestore control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRestore As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnRecreate control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRecreate As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnDontGoToRecord control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDontGoToRecord As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlUndelete control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlUndelete As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''valFields control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valFields As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''lblUserName control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblUserName As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''UID control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''UserName control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UserName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RFDataPath control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RFDataPath As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''EMail control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EMail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''valEmail control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valEmail As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''ConsolePassword control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ConsolePassword As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnChangeConsolePassword control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnChangeConsolePassword As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ConsolePasswordC control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ConsolePasswordC As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqConsolePasswordConfirm control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqConsolePasswordConfirm As Global.System.Web.UI.WebControls.CompareValidator

    '''<summary>
    '''pnlConsolePasswordConfirm control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlConsolePasswordConfirm As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''DisplayName control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DisplayName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''everywhereAccount control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents everywhereAccount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''pnlEverywhereAccount control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlEverywhereAccount As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''RFMasterPassword control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RFMasterPassword As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RFSyncStatus control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RFSyncStatus As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlRF control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlRF As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''GSPassword control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GSPassword As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''GSStatus control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GSStatus As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnResetAuthentication control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnResetAuthentication As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''DeviceName control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DeviceName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ddlAuthType control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlAuthType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''pnlAuthType control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlAuthType As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlGS control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGS As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''DeletedDate control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DeletedDate As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''LastConnectDate control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LastConnectDate As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''pnlFuture control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlFuture As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''tabGeneral control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabGeneral As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''FilterGroup control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FilterGroup As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnFilterGroup control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFilterGroup As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''chkGroup control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkGroup As Global.System.Web.UI.WebControls.CheckBoxList

    '''<summary>
    '''tabGroup control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabGroup As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''FilterFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FilterFile As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnFilterFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFilterFile As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstNotMyRFFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstNotMyRFFile As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''btnRFFileMoveRight control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRFFileMoveRight As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnRFFileMoveLeft control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRFFileMoveLeft As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstMyRFFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstMyRFFile As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''tabRFFiles control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabRFFiles As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''FilterJob control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FilterJob As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnFilterJob control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFilterJob As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstNotMyGSJob control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstNotMyGSJob As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''btnGSJobMoveRight control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnGSJobMoveRight As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnGSJobMoveLeft control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnGSJobMoveLeft As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstMyGSJob control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstMyGSJob As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''tabGSJobs control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabGSJobs As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''FilterFC control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FilterFC As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnFilterFC control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFilterFC As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstNotMyFCFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstNotMyFCFile As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''btnFCFileMoveRight control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFCFileMoveRight As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnFCFileMoveLeft control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnFCFileMoveLeft As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lstMyFCFile control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lstMyFCFile As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''tabFileCollaboration control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabFileCollaboration As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''chkAdminGroup control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkAdminGroup As Global.System.Web.UI.WebControls.CheckBoxList

    '''<summary>
    '''tabUserAdmin control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabUserAdmin As Global.AjaxControlToolkit.TabPanel

    '''<summary>
    '''tabContainer control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tabContainer As Global.AjaxControlToolkit.TabContainer

    '''<summary>
    '''btnSave control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnDelete control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSync control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSync As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnCancel control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlDetail control.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlDetail As Global.System.Web.UI.WebControls.Panel
End Class
