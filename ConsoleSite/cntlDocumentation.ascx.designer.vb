Option Strict On
Option Explicit On


Partial Public Class cntlDocumentation

    '''<summary>
    '''valAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valAdmin As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''pnlRFConsoleDoc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlRFConsoleDoc As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlGSConsoleDoc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGSConsoleDoc As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlRFLink control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlRFLink As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlGSLink control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGSLink As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlRFDoc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlRFDoc As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlGSDoc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGSDoc As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''btnReleaseNotes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnReleaseNotes As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''txtReleaseNotes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtReleaseNotes As Global.System.Web.UI.WebControls.TextBox
End Class
