' Provides the shared frame of the admin console pages: it checks the session on every load,
' builds the navigation menus from per-page session flags, and lets a console-wide administrator
' switch the active company. Page_Load runs first on each request. It sends the user to the login
' page when they are not logged in or lack the flag named after the current page, then fills the
' menus, company list and logo. A company change posts back, re-reads the license file for the
' chosen company, stores the results in session and redirects to Admin.aspx, whose load then shows
' any license message left in RedirectText. All three handlers route caught errors through the
' shared strErr field into the custom validator.
Imports System.Configuration
Imports System.Web.UI.WebControls

Public Class JALVIRIOConsole
    Inherits System.Web.UI.MasterPage

    Protected WithEvents cphHead As System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
    Protected WithEvents lblDisplayName As System.Web.UI.WebControls.Label
    Protected WithEvents valJALVIRIOConsole As System.Web.UI.WebControls.CustomValidator
    Protected WithEvents ddlCompanyList As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnLogout As System.Web.UI.WebControls.LinkButton
    Protected WithEvents mnuNav As System.Web.UI.WebControls.Menu
    Protected WithEvents mnuNavAdmin As System.Web.UI.WebControls.Menu
    Protected WithEvents valSummary As System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents lblInfo As System.Web.UI.WebControls.Label
    Protected WithEvents cphMain As System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents lblCopyright As System.Web.UI.WebControls.Label
    Protected WithEvents lblVersion As System.Web.UI.WebControls.Label
    Protected WithEvents frmMaster As System.Web.UI.HtmlControls.HtmlForm

    Dim bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon
    ''' <summary>
    ''' Debug tracing is on only when DebugMode is exactly "1"; a missing key or any other value
    ''' turns it off, and every trace call below passes this flag and the location.
    ''' </summary>
    Dim boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")

    ''' <summary>
    ''' Error text shared by the handlers; each Finally block reports it through valJALVIRIOConsole
    ''' only when it is not empty.
    ''' </summary>
    Dim strErr As String = ""

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Runs on postback after Page_Load has already checked the session and built the menus, so the
    ''' new company only shows on the page reached by the redirect at the end.
    ''' </summary>
    Protected Sub ddlCompanyList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlCompanyList.SelectedIndexChanged

        Dim bolTBConsole As Boolean = False
        Dim dtExpirationDate As Date
        Dim bolParse As Boolean
        Dim bolRFFormFiller As Boolean = False
        Dim bolGSConsole As Boolean = False
        Dim bolFCConsole As Boolean = False
        Dim bolPWAudit As Boolean = False
        Dim bolPWChanger As Boolean = False
        Dim bolPWSync As Boolean = False
        Dim bolSecureLogin As Boolean = False
        Dim bolPersonalFF As Boolean = False
        Dim intCID As Integer = 0
        Dim strCompanyName As String = ""
        Dim strCompanyMac As String = ""
        Dim strServerID As String = ""
        Dim strGSDBServer As String = ""
        Dim strGSDatabase As String = ""
        Dim intCALCountValue As Integer = 0
        Dim strPersonalFFCompanies As String = ""
        Dim strVersion As String = ""
        Dim bolSQLVerifyCertificate As Boolean = False
        Dim daL As New BL.DataAccess

        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - ddlCompanyList_SelectedIndexChanged", boolDebug, strDebugLocation)
            lblInfo.Text = ""

            intCID = ddlCompanyList.SelectedValue
            ' Takes the first row of the first table; a company ID with no row makes this throw,
            ' and the error goes to the validator before any session value is changed.
            Dim drCompany As DataRow = bl.selJALVIRIOCompany(intCID).Tables(0).Rows(0)

            strCompanyName = drCompany("CompanyName").ToString()

            ' The license file is read from one folder above this page; the flags and values
            ' passed here are the ones later signed and compared with the live environment, while
            ' bolParse itself is only traced, not tested.
            bolParse = bl.ParseConsoleLicense(Server.MapPath("../JALVIRIOConsoleLicense.xml"), "JALVIRIO Enterprise Managed Console", bolTBConsole, bolRFFormFiller, bolGSConsole, bolFCConsole, bolPWAudit, bolPWChanger, bolPWSync, bolSecureLogin, bolPersonalFF, intCID, strCompanyName, strCompanyMac, strServerID, strGSDBServer, strGSDatabase, intCALCountValue, dtExpirationDate, strVersion, strPersonalFFCompanies, bolSQLVerifyCertificate, boolDebug, strDebugLocation)

            blC.trace("  boolParse: " & bolParse, boolDebug, strDebugLocation)

            ' These session values are written before the license checks, so the chosen company
            ' becomes active even when a check below fails and only a message is set.
            Session("CID") = intCID
            Session("CompanyName") = strCompanyName
            Session("CALCountValue") = intCALCountValue
            Session("AMPaidTillValue") = dtExpirationDate

            Dim strDomain As String = Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties.DomainName
            strDomain = Trim(blC.nz(strDomain, ""))
            ' A machine with no domain uses the license's own value instead, which makes the
            ' domain comparison below pass by construction.
            If strDomain = "" Then strDomain = strCompanyMac

            ' Server ID of the machine running now, compared below with the one recorded in the
            ' license.
            Dim strCurrentServerID = blC.createID()
            Dim connection As ConnectionStringSettings = System.Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO")

            Dim strDBServer As String
            Dim strDatabase As String
            Dim intStart As Integer
            Dim intEnd As Integer

            ' Needs a lowercase "server=" key first and ending at the first ";". For
            ' "server=db1;database=jalvirio;" the start is 1+7=8 and the end is 11, giving "db1".
            intStart = InStr(connection.ConnectionString, "server=", CompareMethod.Binary) + 7
            intEnd = InStr(connection.ConnectionString, ";", CompareMethod.Binary)

            strDBServer = Mid(connection.ConnectionString, intStart, intEnd - intStart)

            intStart = InStr(connection.ConnectionString, "database=", CompareMethod.Binary) + 9
            ' Finds the second ";" in the string, so "database=" must be the second key. In the
            ' same example the start is 12+9=21 and the end is 13+11=24, giving "jalvirio".
            intEnd = InStr(Mid(connection.ConnectionString, intEnd + 1), ";", CompareMethod.Binary) + intEnd

            strDatabase = Mid(connection.ConnectionString, intStart, intEnd - intStart)

            blC.trace("  GenerateSignature: " & IIf(bolTBConsole, "TB ", "") & IIf(bolRFFormFiller, "RFConsole ", "") & IIf(bolGSConsole, "GSConsole ", "") & IIf(bolFCConsole, "FCConsole ", "") & IIf(bolPWAudit, "PWAudit ", "") & IIf(bolPWChanger, "PWChanger ", "") & IIf(bolPWSync, "PWSync ", "") & IIf(bolSecureLogin, "SecureLogin ", "") & IIf(bolPersonalFF, "FormFiller ", "") & " | " & strCompanyName & " | " & strDomain & " | " & strCurrentServerID & " | " & strDBServer & " | " & strDatabase & " | " & intCALCountValue & " | " & dtExpirationDate & " | " & strPersonalFFCompanies & " | " & bolSQLVerifyCertificate, boolDebug, strDebugLocation)
            ' The signature is built from the live domain, server ID and database values rather
            ' than the licensed ones, together with the licensed flags, counts and expiry.
            Session("LicData") = bl.GenerateSignature(bolTBConsole, bolRFFormFiller, bolGSConsole, bolFCConsole, bolPWAudit, bolPWChanger, bolPWSync, bolSecureLogin, bolPersonalFF, strCompanyName, strDomain, strCurrentServerID, strDBServer, strDatabase, intCALCountValue, dtExpirationDate, strVersion, strPersonalFFCompanies, bolSQLVerifyCertificate)
            Session("TrialLicense") = False

            ' Each comparison is traced as True or False in the same terms as the tests below, so
            ' a debug log shows which check matched.
            blC.trace("  CompanyName: " & Session("CompanyName") & " | AMPaidTillValue: " & (Now < dtExpirationDate) & " | Domain: " & (strCompanyMac = strDomain) & " | ServerID: " & (strServerID = strCurrentServerID) & " | DBServer: " & (strGSDBServer = strDBServer) & " | Database: " & (strGSDatabase = strDatabase), boolDebug, strDebugLocation)

            ' The trial company name marks a trial license and tests only the expiry date; the
            ' domain, server and database checks apply only to other companies.
            If Session("CompanyName") = "JALVIRIOConsole_Trial" Then
                Session("TrialLicense") = True
                ' Trial Version requires Expiration Date to hold CompanyList
                If Now >= dtExpirationDate Then
                    Session("RedirectText") = "Company: " & Session("CompanyName") & " ( " & Session("CID") & " ) is past Expiration Date."
                End If
            ElseIf Now >= dtExpirationDate Or _
                strCompanyMac <> strDomain Or _
                strServerID <> strCurrentServerID Or _
                strGSDBServer <> strDBServer Or _
                strGSDatabase <> strDatabase Then
                ' Any single mismatch, or an expiry at or before now, sets the message; the
                ' session values set above stay in place.
                Session("RedirectText") = "Company: " & Session("CompanyName") & " ( " & Session("CID") & " ) invalid License File or Company Settings."
            End If

            ' Records the "Login" action for the current user against the newly selected company
            ' ID, with every other argument passed empty, zero or False.
            daL.JALVIRIOUser("Login", Session("UID"), Session("CID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)

            ' Admin.aspx is exempt from the per-page permission check in Page_Load, so this
            ' redirect lands there whatever the user's page flags, and that load shows and clears
            ' RedirectText.
            Response.Redirect("~/Admin/Admin.aspx")

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valJALVIRIOConsole.ErrorMessage = strErr
                valJALVIRIOConsole.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Starts valid; only the Finally below marks it invalid, when strErr holds text.
            valJALVIRIOConsole.IsValid = True

            lblCopyright.Text = "Copyright © 2011-" & Year(Now).ToString()

            ' With no Version in session the label reads "Version " with nothing after it.
            lblVersion.Text = "Version " & Session("Version")

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - Page_Load | Version: " & lblVersion.Text, boolDebug, strDebugLocation)

            ' The analytics script is added only when the configured API setting equals this exact
            ' value.
            If ConfigurationManager.AppSettings("GSOnlineAPI") = "http://api-host.example/API/" Then
                Dim objCompany As New JALVIRIOCompany
                objCompany.SetAnalytics(Page.ClientScript)
            End If

            'Shows the message passed on a redirect, e.g. for an invalid license
            If Session("RedirectText") <> "" Then
                ' Shown once: the text is cleared after copying, so a later load does not repeat
                ' it.
                lblInfo.Text = Session("RedirectText")
                Session("RedirectText") = ""
            End If

            ' A missing LoggedIn entry compares equal to False in VB, so a session without it is
            ' treated as logged out.
            If Session("LoggedIn") = False Then
                Call bl.ClearSession(Session)
                Session("ErrText") = "You must log in before you can view this page"
                Response.Redirect("../default.aspx")
            Else
                ' safety to confirm
                Dim fiFile As IO.FileInfo = New IO.FileInfo(System.Web.HttpContext.Current.Request.Url.AbsolutePath)
                ' Page name without its ".aspx" extension: "/Admin/User.aspx" gives the name
                ' "User.aspx", length 9, minus 5 leaves "User"; this name is both the session
                ' permission key and the menu item value.
                Dim strFileName As String = Left(fiFile.Name, Len(fiFile.Name) - 5)

                ' not Admin page || not authorized for page then redirect
                If UCase(strFileName) <> UCase("Admin") Then
                    ' Admin is open to any logged-in user; any other page needs Session of the
                    ' page name to be True or the Administrator flag, else the session is cleared
                    ' and the user is sent to the login page.
                    If Session(strFileName) <> True And Session("Administrator") <> True Then
                        Call bl.ClearSession(Session)
                        Session("ErrText") = "You tried to access a page for which you do not have permission. Bad User!!!"
                        Response.Redirect("../Default.aspx")
                    End If
                End If

                lblDisplayName.Text = Session("DisplayName") + " (" + Session("CompanyName") + ")"

                ' Navigation and Administrator Navigation
                If blC.nz(Session("User"), False) = True Then mnuNav.Items.Add(New MenuItem(" Users", "User", "images/user.png", "~/Admin/User.aspx"))
                ' Each item's value matches its page name, which lets HighlightPageMenu and
                ' CompanyZeroMenu find items by the name derived above; Documentation is added
                ' without any flag.
                If blC.nz(Session("Group"), False) = True Then mnuNav.Items.Add(New MenuItem(" Groups", "Group", "images/group.png", "~/Admin/Group.aspx"))
                If blC.nz(Session("RFFile"), False) = True Then mnuNav.Items.Add(New MenuItem(" RoboForm Files", "RFFile", "images/files.png", "~/Admin/RFFile.aspx"))
                If blC.nz(Session("GSJob"), False) = True Then mnuNav.Items.Add(New MenuItem(" GalraTro Jobs", "GSJob", "images/job.png", "~/Admin/GSJob.aspx"))
                If blC.nz(Session("FCFile"), False) = True Then mnuNav.Items.Add(New MenuItem(" File Collaboration", "FCFile", "images/FileCollaboration.png", "~/Admin/FCFile.aspx"))
                If blC.nz(Session("Report"), False) = True Then mnuNav.Items.Add(New MenuItem(" Reports", "Report", "images/reports.png", "~/Admin/Report.aspx"))
                mnuNav.Items.Add(New MenuItem(" Documentation", "Documentation", "images/documentation.png", "~/Admin/Documentation.aspx"))
                If blC.nz(Session("Company"), False) = True Then mnuNav.Items.Add(New MenuItem(" Settings", "Company", "images/company.png", "~/Admin/Company.aspx"))

                ' Not the final state: the company-ID branch further down sets Enabled again in
                ' both cases.
                mnuNavAdmin.Enabled = blC.nz(Session("Administrator"), False)
                mnuNavAdmin.Items.Add(New MenuItem(" Bulk Import Users", "BulkUser", "", "~/Admin/BulkUser.aspx"))
                ' The four file tools appear only with the RFConsole flag; bulk user import and
                ' purge are added for everyone, but the admin menu is disabled for
                ' non-administrators.
                If CBool(blC.nz(Session("RFConsole"), False)) Then
                    mnuNavAdmin.Items.Add(New MenuItem(" Bulk Import RF Files", "BulkImport", "", "~/Admin/BulkImport.aspx"))
                    mnuNavAdmin.Items.Add(New MenuItem(" Validate RF Files", "ValidatePasscards", "", "~/Admin/ValidatePasscards.aspx"))
                    mnuNavAdmin.Items.Add(New MenuItem(" Export RF Data", "Export", "", "~/Admin/Export.aspx"))
                    mnuNavAdmin.Items.Add(New MenuItem(" Upload ENP Files", "UploadMPR", "", "~/Admin/UploadMPR.aspx"))
                End If
                mnuNavAdmin.Items.Add(New MenuItem(" Purge Archived Data", "Purge", "", "~/Admin/Purge.aspx"))

                Call HighlightPageMenu(strFileName)

            End If

            If Session("JALVIRIOAdmin") Then
                ddlCompanyList.Visible = True
                ' The list is filled only on the first request; on postbacks the items come back
                ' from view state, which keeps the selection that raises SelectedIndexChanged.
                If Not IsPostBack Then bl.loadChildObject(Session("CID"), ddlCompanyList, "Company", 0, "") ' place CompanyList drop Down
            Else
                ddlCompanyList.Visible = False
            End If

            ' Company ID 0 leaves only Users (when permitted) and Documentation usable and
            ' disables the whole admin menu.
            If Session("CID") = "0" Then
                Call CompanyZeroMenu()
            Else
                mnuNav.Enabled = True : mnuNavAdmin.Enabled = blC.nz(Session("Administrator"), False)
            End If

            imgLogo.ImageUrl = "images/ValrabexLogo.jpg"

            ' Only a single-console session swaps the default logo, and the GS flag wins when both
            ' console flags are set.
            If blC.nz(Session("SingleConsole"), False) = True Then
                If Session("GSConsole") Then
                    imgLogo.ImageUrl = "images/gs-logo.gif"
                ElseIf Session("RFConsole") Then
                    imgLogo.ImageUrl = "images/rf-logo.png"
                End If
            End If

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valJALVIRIOConsole.ErrorMessage = strErr
                valJALVIRIOConsole.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' FindItem returns Nothing when a menu has no item with that value, so On Error Resume Next
    ''' skips the failing line and the page is highlighted only in the menu that holds it.
    ''' </summary>
    Private Sub HighlightPageMenu(ByVal strFileName As String)
        On Error Resume Next
        mnuNav.FindItem(strFileName).Selected = True
        mnuNavAdmin.FindItem(strFileName).Selected = True
    End Sub

    ''' <summary>
    ''' Items left out of the menu because their session flag was off make FindItem return Nothing;
    ''' On Error Resume Next moves on to the next line instead of stopping.
    ''' </summary>
    Private Sub CompanyZeroMenu()
        On Error Resume Next
        mnuNav.FindItem("Company").Enabled = False
        mnuNav.FindItem("User").Enabled = CBool(blC.nz(Session("User"), False))
        mnuNav.FindItem("Group").Enabled = False
        mnuNav.FindItem("RFFile").Enabled = False
        mnuNav.FindItem("GSJob").Enabled = False
        mnuNav.FindItem("FCFile").Enabled = False
        mnuNav.FindItem("Report").Enabled = False
        mnuNavAdmin.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the whole session but carries the company ID across it, then sets the logout message
    ''' in RedirectText before redirecting.
    ''' </summary>
    Protected Sub btnLogout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - btnLogout_Click", boolDebug, strDebugLocation)

            Dim intCID As Integer = Session("CID")

            Call bl.ClearSession(Session)

            Session("CID") = intCID
            Session("RedirectText") = "Thank you for using the Valrabex Management Console. You are now logged out."

            Response.Redirect("../Default.aspx")

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valJALVIRIOConsole.ErrorMessage = strErr
                valJALVIRIOConsole.IsValid = False
            End If
        End Try
    End Sub

End Class
