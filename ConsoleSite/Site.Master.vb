Imports System.Data.SqlTypes
Imports System.Web.UI.WebControls
Imports CALRAZO
Imports System.IO
Imports System.Xml
Imports System.Web.Configuration
Imports System.Configuration

Partial Class Default_Master
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim clsCommon As New BL.JALVIRIOCommon
        Dim blnDebugMode As Boolean = ConfigurationManager.AppSettings("DebugMode") = "1"
        Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")

        ' SET VERSION SESSION VARIABLE
        Session("Version") = CALRAZO.Common.ServerVersion

        ' BUILD YEAR VARIABLES
        lblCopyright.Text = "Copyright © 2011-" & Year(Now).ToString()

        ' SET VERSION LABEL
        lblVersion.Text = "Version " & Session("Version")

        ' TRACE INFO
        clsCommon.trace(" ", blnDebugMode, strDebugLocation)
        clsCommon.trace("Default.Master - Page_Load | Version: " & lblVersion.Text, blnDebugMode, strDebugLocation)

        ' SET ANALYTICS IF LIVE CODE
        If ConfigurationManager.AppSettings("GSOnlineAPI") = "http://app.example/API/" Then
            Dim tmpJALVIRIOCompany As New JALVIRIOCompany
            tmpJALVIRIOCompany.SetAnalytics(Page.ClientScript)
        End If

        ' SET LICENSE
        clsCommon.trace("  Check License File:", blnDebugMode, strDebugLocation)
        Dim clsJALVIRIOConsoleBL As New BL.JALVIRIOConsoleBL
        Dim xmlDoc As New XmlDocument
        ' A missing license file sets no flags, as a file with no License node does; a malformed one
        ' throws here, which stops every page that uses this master.
        If File.Exists(Server.MapPath("JALVIRIOConsoleLicense.xml")) Then xmlDoc.Load(Server.MapPath("JALVIRIOConsoleLicense.xml"))
        Dim nodeList As XmlNodeList = xmlDoc.SelectNodes("JALVIRIO/Licenses/License")
        ' With zero or several License nodes, no flags are set here and any values already in the
        ' session stay as they were.
        If nodeList.Count = 1 Then
            Dim xmlNodeLicense As XmlNode = nodeList.Item(0)
            ' The leading space keeps every product name at index 1 or later, so the IndexOf > 0
            ' tests below do not miss a name at the very start.
            Dim strLicenseFeatures As String = " " & clsJALVIRIOConsoleBL.getNextString(clsCommon.Decrypt(xmlNodeLicense.ChildNodes.Item(0).InnerText, "LICENSE_KEY_PLACEHOLDER"), 0, -2)
            Session("SingleConsole") = True
            Session("RFConsole") = IIf(strLicenseFeatures.IndexOf("RoboForm") > 0, True, False)
            Session("GSConsole") = IIf(strLicenseFeatures.IndexOf("GalraTro") > 0, True, False)
        End If

        ' SET IMAGE
        imgLogo.ImageUrl = "images/ValrabexLogo.jpg"
        If CBool(clsCommon.nz(Session("SingleConsole"), False)) Then
            ' If both products are licensed, the GalraTro logo wins.
            If Session("GSConsole") Then
                imgLogo.ImageUrl = "images/gs-logo.gif"
            ElseIf Session("RFConsole") Then
                imgLogo.ImageUrl = "images/rf-logo.png"
            End If
        End If

        ' SET LOGIN LINK
        If (Session("RFConsole") Or Not CBool(clsCommon.nz(Session("SingleConsole"), False))) Then
            ' Both links show when no single-console license was recorded.
            lblRFOnlineLogin.Text = " | <a href='" & clsCommon.nz(ConfigurationManager.AppSettings("RFOnlineAPI"), "https://online.roboform.com") & "/login' target='_blank'>RoboForm Everywhere Login</a>"
        End If

        ' SET GSCOMMAND LINK
        If (Session("GSConsole") Or Not CBool(clsCommon.nz(Session("SingleConsole"), False))) Then
            lblGSCommand.Text = " | <a href='GSCommand.aspx'>GalraTro Command Line Builder</a>"
        End If

    End Sub

End Class
