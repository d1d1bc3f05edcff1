Partial Public Class Admin_UploadMPR

    '''<summary>
    '''valUser control.
    '''</summary>
    Protected WithEvents valUser As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''lblInfo control.
    '''</summary>
    Protected WithEvents lblInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''UploadENC control.
    '''</summary>
    Protected WithEvents UploadENC As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''btnContinue control.
    '''</summary>
    Protected WithEvents btnContinue As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblResults control.
    '''</summary>
    Protected WithEvents lblResults As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlResults control.
    '''</summary>
    Protected WithEvents pnlResults As Global.System.Web.UI.WebControls.Panel

End Class
