Partial Public Class Dashboard

    '''<summary>
    '''lblExpirationDate2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblExpirationDate2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblActiveCAL2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblActiveCAL2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlDashboardWarns control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlDashboardWarns As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lblErrUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrUser As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblErrGroup control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrGroup As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''valAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valAdmin As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''btnShowDashboard control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnShowDashboard As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblRemainingUsersWarning control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblRemainingUsersWarning As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlRemainingUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlRemainingUsers As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lblActiveUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblActiveUsers As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblActiveGroups control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblActiveGroups As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblRemainingUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblRemainingUsers As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlDashboard control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlDashboard As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lblErrMissedGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrMissedGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblErCountGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErCountGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblErrGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblErrRecentGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrRecentGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblErrCurrentGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblErrCurrentGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlGs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGs As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lblActiveGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblActiveGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblRecentGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblRecentGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblCurrentGSJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCurrentGSJob As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlGalraTro control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGalraTro As Global.System.Web.UI.WebControls.Panel
End Class
