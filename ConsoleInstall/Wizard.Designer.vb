<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents tabWizard As System.Windows.Forms.TabControl
    Friend WithEvents tabWelcome As System.Windows.Forms.TabPage
    Friend WithEvents lblWelcomeVersion As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeFooter As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeBody As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeHeader As System.Windows.Forms.Label
    Friend WithEvents tabTypeFolder As System.Windows.Forms.TabPage
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblFolderBody As System.Windows.Forms.Label
    Friend WithEvents lblFolderHeader As System.Windows.Forms.Label
    Friend WithEvents tabGSPolicies As System.Windows.Forms.TabPage
    Friend WithEvents grpPolicies As System.Windows.Forms.GroupBox
    Friend WithEvents radRegistry As System.Windows.Forms.RadioButton
    Friend WithEvents radGroupPolicy As System.Windows.Forms.RadioButton
    Friend WithEvents lblConsoleLocation As System.Windows.Forms.Label
    Friend WithEvents lblCID As System.Windows.Forms.Label
    Friend WithEvents txtCID As System.Windows.Forms.TextBox
    Friend WithEvents lblPoliciesBody As System.Windows.Forms.Label
    Friend WithEvents lblPoliciesHeader As System.Windows.Forms.Label
    Friend WithEvents tabConfirm As System.Windows.Forms.TabPage
    Friend WithEvents lblConfirmBody As System.Windows.Forms.Label
    Friend WithEvents lblConfirmHeader As System.Windows.Forms.Label
    Friend WithEvents tabComplete As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCompleteBody As System.Windows.Forms.Label
    Friend WithEvents lblCompleteHeader As System.Windows.Forms.Label
    Friend WithEvents prgInstall As System.Windows.Forms.ProgressBar
    Friend WithEvents tabEnvironment As System.Windows.Forms.TabPage
    Friend WithEvents tabService As System.Windows.Forms.TabPage
    Friend WithEvents tabWebsite As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tabDatabase As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDatabaseName As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents ddlServerName As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshSQLServer As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTimerInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRFDebugMode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRFDebugLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCPUThrottle As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRFOnlineAPI As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtProcessLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtProcessBundle As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtWebDebugLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWebDebugMode As System.Windows.Forms.TextBox
    Friend WithEvents txtGSOnlineAPI As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtADPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblADUserName As System.Windows.Forms.Label
    Friend WithEvents txtADUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtADServer As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ddlWebsite As System.Windows.Forms.ComboBox
    Friend WithEvents pnlWebSiteGS As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ddlAppPool As System.Windows.Forms.ComboBox
    Friend WithEvents grpInstallType As System.Windows.Forms.GroupBox
    Friend WithEvents radAdditional As System.Windows.Forms.RadioButton
    Friend WithEvents radSingle As System.Windows.Forms.RadioButton
    Friend WithEvents txtConfirm As System.Windows.Forms.TextBox
    Friend WithEvents txtInstallLog As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPHost As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtLiceFileLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents grpConsoleType As System.Windows.Forms.GroupBox
    Friend WithEvents chkRoboForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkGalraTro As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvEnvironment As System.Windows.Forms.DataGridView
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lnkPrerequisites As System.Windows.Forms.LinkLabel

End Class
