' Runs the admin console's master page. On each load it shows license alerts from session values,
' checks login and per-page permission from session flags, and shows a company list to console
' admins. Picking a company re-reads the license file, stores that company's ID, name, CAL count
' and expiry in session, and builds a license signature from the licensed features, the machine's
' domain, a generated ID and the database server and name. It then records a message for the next
' page when any of these don't match the license. loadLicenseInfo reads the session keys that the
' selection handler writes, and Page_Load calls it before anything else.
Imports System.Configuration
Imports System.Data
Imports Microsoft.VisualBasic
Imports BL.modCommon
Imports BL.modJALVIRIO
Imports BL.modTB
Imports System.IO

Public Partial Class JALVIRIOConsoleNew
    Inherits System.Web.UI.MasterPage

    Dim bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon

    ''' <summary>
    ''' True only when the DebugMode setting is exactly "1"; any other or missing value turns
    ''' tracing off. This flag and the location are passed to every trace call.
    ''' </summary>
    Dim boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Dim strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' Shared by the handlers and buildLink: ProcessUnhandledException and unknown link types fill
    ''' it, and each Finally block shows it through the validator when it is not empty.
    ''' </summary>
    Dim strErr As String = ""

#Region "Methods"


    ''' <summary>
    ''' Runs when an admin picks another company from the list, which Page_Load fills only on the
    ''' first request so the selection survives the postback.
    ''' </summary>
    Protected Sub ddlCompanyList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlCompanyList.SelectedIndexChanged
        Dim boolParse As Boolean
        Dim strCompanyName As String = ""

        Dim datCompanyExpireDate As DateTime
        Dim strLicName As String

        Dim boolTB As Boolean = False
        Dim boolRF As Boolean = False
        Dim boolGS As Boolean = False
        Dim boolFC As Boolean = False
        Dim boolPW As Boolean = False
        Dim boolPC As Boolean = False
        Dim boolPS As Boolean = False
        Dim boolSL As Boolean = False
        Dim boolFF As Boolean = False

        Dim intCALCount As Integer = 0
        Dim cid As Integer = 0
        Dim strDomainName As String = ""
        Dim strME As String
        Dim strServerID As String = ""
        Dim strLicDBSrvrName As String = ""
        Dim strLicDBName As String = ""
        Dim strCALLimit As String = ""
        Dim strAMPaidTill As String = ""
        Dim dbSrvrName As String
        Dim dbName As String
        Dim boolBlockInstBU As Boolean = False

        Dim dl As New BL.DataAccess
        Try
            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - ddlCompanyList_SelectedIndexChanged", boolDebug, strDebugLocation)

            lblInfo.Text = ""

            ' A non-numeric value or a company with no row at the next line throws, and the Catch
            ' block reports it in the validator.
            cid = CInt(ddlCompanyList.SelectedValue)
            Dim drCS As DataRow = bl.selJALVIRIOCompany(cid).Tables(0).Rows(0)
            strCompanyName = drCS.Item("CompanyName").ToString
            boolParse = bl.ParseConsoleLicense(Server.MapPath("../JALVIRIOConsoleLicense.xml"),
                                                "JALVIRIO Enterprise Managed Console",
                                                boolTB, boolRF, boolGS, boolFC, boolPW, boolPC, boolPS, boolSL, boolFF,
                                                cid, strCompanyName, strDomainName, strServerID,
                                                strLicDBSrvrName, strLicDBName, intCALCount, datCompanyExpireDate,
                                                strCALLimit, strAMPaidTill, boolBlockInstBU,
                                                boolDebug, strDebugLocation)

            ' boolParse is only traced; the handler goes on whatever the parse returns.
            blC.trace("  boolParse: " & boolParse, boolDebug, strDebugLocation)

            ' loadLicenseInfo reads these keys on every later page load to fill the CAL and expiry
            ' labels and the warnings.
            Session("CID") = cid
            Session("CompanyName") = strCompanyName
            Session("CALCountValue") = intCALCount
            Session("AMPaidTillValue") = datCompanyExpireDate

            ' Uses the machine's DNS domain, or the license's domain when the machine has none. In
            ' that fallback the domain check below is equal by construction.
            strME = Trim(blC.nz(System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName, ""))
            If strME = "" Then
                strME = strDomainName
            End If

            ' This generated value is checked against strServerID from the license file in the
            ' mismatch test below.
            strLicName = blC.createID()

            Dim conLocal As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("JALVIRIO")
            ' Assumes the "JALVIRIO" connection string starts with "server=" and that the first ";"
            ' ends it. For "server=DB1;database=JALVIRIO;...", the start is 1+7=8 and the first ";" is
            ' at 11, giving Mid(s,8,3)="DB1". These are lowercase keys, and InStr here is
            ' case-sensitive.
            Dim intStartPos As Integer = InStr(conLocal.ConnectionString, "server=") + 7
            ' This is the first ";" anywhere in the string, so it only ends the server value when
            ' the server entry comes first.
            Dim intEndPos As Integer = InStr(conLocal.ConnectionString, ";")
            dbSrvrName = Mid(conLocal.ConnectionString, intStartPos, intEndPos - intStartPos)

            intStartPos = InStr(conLocal.ConnectionString, "database=") + 9
            ' Finds the ";" after the server entry, so "database=" must be the second key. In the
            ' example above, the start is 12+9=21 and the ";" is at 24, giving "JALVIRIO".
            intEndPos = InStr(Mid(conLocal.ConnectionString, intEndPos + 1), ";") + intEndPos
            dbName = Mid(conLocal.ConnectionString, intStartPos, intEndPos - intStartPos)

            blC.trace("  GenerateSignature: " & IIf(boolTB, "TB ", "") & IIf(boolRF, "RFConsole ", "") & IIf(boolGS, "GSConsole ", "") & IIf(boolFC, "FCConsole ", "") & IIf(boolPW, "PWAudit ", "") & IIf(boolPC, "PWChanger ", "") & IIf(boolPS, "PWSync ", "") & IIf(boolSL, "SecureLogin ", "") & IIf(boolFF, "FormFiller ", "") & " | " & strCompanyName & " | " & strME & " | " & strLicName & " | " & dbSrvrName & " | " & dbName & " | " & intCALCount & " | " & datCompanyExpireDate & " | " & strAMPaidTill & " | " & boolBlockInstBU, boolDebug, strDebugLocation)

            ' Kept in session so btnSendLicData_Click can mail it for license file creation.
            Session("LicData") = bl.GenerateSignature(boolTB, boolRF, boolGS, boolFC, boolPW, boolPC, boolPS, boolSL, boolFF, strCompanyName, strME, strLicName, dbSrvrName, dbName, intCALCount, datCompanyExpireDate, strCALLimit, strAMPaidTill, boolBlockInstBU)
            Session("TrialLicense") = False

            blC.trace("  CompanyName: " & Session("CompanyName") & " | AMPaidTillValue: " & (Now() < datCompanyExpireDate) & " | Domain: " & (strDomainName = strME) & " | ServerID: " & (strServerID = strLicName) & " | DBServer: " & (strLicDBSrvrName = dbSrvrName) & " | Database: " & (strLicDBName = dbName), boolDebug, strDebugLocation)
            ' The trial company skips the domain, server ID and database checks; only expiry sets
            ' its message.
            If Session("CompanyName") = "JALVIRIOConsole_Trial" Then
                Session("TrialLicense") = True
                If Now() >= datCompanyExpireDate Then
                    Session("RedirectText") = "Company: " & Session("CompanyName") & " ( " & Session("CID") & " ) is past Expiration Date."
                End If
            ElseIf Now() >= datCompanyExpireDate Or strDomainName <> strME Or strServerID <> strLicName Or strLicDBSrvrName <> dbSrvrName Or strLicDBName <> dbName Then
                Session("RedirectText") = "Company: " & Session("CompanyName") & " ( " & Session("CID") & " ) invalid License File or Company Settings."
            End If

            ' Records a "Login" action with the session's user and the newly chosen company. CInt
            ' of a missing UID gives 0.
            dl.JALVIRIOUser("Login", CInt(Session("UID")), CInt(Session("CID")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)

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
            Dim FI As FileInfo
            Dim strPageCurrent As String

            ' Runs before the login check, so it reads the session's company even on a request
            ' that will be sent to the login page.
            loadLicenseInfo()
            valJALVIRIOConsole.IsValid = True
            lblCopyright.Text = "Copyright © 2011-" + Year(Now()).ToString
            lblVersion.Text = "Version " & Session("Version")

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - Page_Load | Version: " & lblVersion.Text, boolDebug, strDebugLocation)

            ' Analytics script is added only when the GSOnlineAPI setting equals that exact value.
            If System.Configuration.ConfigurationManager.AppSettings("GSOnlineAPI") = "http://analytics-api.example/API/" Then
                Dim JALVIRIOCo As JALVIRIOCompany = New JALVIRIOCompany
                JALVIRIOCo.SetAnalytics(Page.ClientScript)
            End If

            ' A missing key compares equal to "" in Visual Basic, so nothing is shown. The text is
            ' cleared after showing, so it appears only once.
            If Session("RedirectText") <> "" Then
                lblInfo.Text = Session("RedirectText")
                Session("RedirectText") = ""
            End If

            ' A missing LoggedIn key compares equal to False, so a new session counts as logged
            ' out.
            If Session("LoggedIn") = False Then
                bl.ClearSession(Session)
                Session("ErrText") = "You must log in before you can view this page"
                Response.Redirect("../default.aspx")
            Else
                FI = New System.IO.FileInfo(System.Web.HttpContext.Current.Request.Url.AbsolutePath)
                ' Drops the last five characters, the ".aspx" extension: "/Admin/Company.aspx"
                ' gives "Company", which is the session key checked below.
                strPageCurrent = Left(FI.Name, (Len(FI.Name) - 5))
                ' The dashboard, where the login sends every user, is open to every logged-in user.
                ' Other pages need their own session flag or Administrator.
                If UCase(strPageCurrent) <> UCase("Dashboard") Then
                    ' A missing flag is not True, so access is denied unless that flag or
                    ' Administrator is True.
                    If Session(strPageCurrent) <> True And Session("Administrator") <> True Then
                        bl.ClearSession(Session)
                        Session("ErrText") = "You tried to access a page for which you do not have permission. Bad User!!!"
                        Response.Redirect("../Default.aspx")
                    End If
                End If

                ' Both names are HTML-encoded because they are placed inside raw markup.
                lblDisplayName.Text = "<h1 id='result'>" + Server.HtmlEncode(CStr(Session("DisplayName"))) + "</h1><h4 style='display: inline;'>" + Server.HtmlEncode(CStr(Session("CompanyName"))) + "</h4>"
            End If

            ' A missing JALVIRIOAdmin key converts to False, which hides the company list.
            If Session("JALVIRIOAdmin") Then
                ddlCompanyList.Visible = True
                If Not IsPostBack Then
                    bl.loadChildObject(CInt(Session("CID")), ddlCompanyList, "Company", 0, "")
                End If
            Else
                ddlCompanyList.Visible = False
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

    Protected Sub btnSendLicData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendLicData.Click
        ' This local hides the shared field, so a send error goes to lblInfo rather than to the
        ' validator.
        Dim strErr As String = ""
        lblInfo.Text = ""
        Dim strMessage As String = "License File String: | " & Session("LicData") & " | " & vbCrLf & vbCrLf & "Version: " & Session("Version") & vbCrLf
        blC.SendMailMessage("licensing@vendor.example", "", "", "Valrabex Management Console - License File", strMessage, strErr, "String", boolDebug, strDebugLocation)
        ' nz shows the send error when there is one, and the success message otherwise.
        lblInfo.Text = blC.nz(strErr, "Data has been sent to Valrabex for License File Creation")
        pnlInfo.Visible = True
    End Sub


    ''' <summary>
    ''' Returns an HTML Go button that navigates under ../Admin. "Report" opens the report viewer
    ''' with the detail as rptName, and "AdminPage" opens detail &amp; ".aspx", so "Company" gives
    ''' ../Admin/Company.aspx. The inner quotes are written as &amp;#39; because the onclick value
    ''' is already inside single quotes. Any other type returns "" and adds a note to the shared
    ''' strErr.
    ''' </summary>
    Function buildLink(ByVal strLinkType As String, ByVal strLinkDetail As String) As String
        Dim strLink As String = ""

        Select Case strLinkType
            Case "Report"
                strLink = "<input type=button value='Go' class='details_button' onclick='location.href=&#39;../Admin/ReportViewer.aspx?rptName=" & strLinkDetail & "&#39;'>"
            Case "AdminPage"
                strLink = "<input type=button value='Go' class='details_button' onclick='location.href=&#39;../Admin/" & strLinkDetail & ".aspx&#39;'>"
            Case Else
                strLink = ""
                strErr = strErr & " (This Link Type is not yet configured)"
        End Select
        buildLink = strLink
    End Function

    ''' <summary>
    ''' Builds the alert lists from the current company row and from the session values that the
    ''' company handler stores. It appends to the alert labels and makes the panels visible only
    ''' when a condition holds.
    ''' </summary>
    Public Sub loadLicenseInfo()
        lblInfo.Text = ""
        Dim drCS As DataRow = bl.selJALVIRIOCompany(CInt(Session("CID"))).Tables(0).Rows(0)
        ' And and Or don't short-circuit, so all five VerifyInfo calls run even when RFConsole is
        ' off. One unverified item is enough to add the Company settings alert.
        If Session("RFConsole") And (bl.VerifyInfo("File", drCS("RFMPRPath").ToString, "pub.rfk") = "*** NOT VERIFIED" Or
                                     bl.VerifyInfo("File", CStr(drCS("RFPVTPath")), "pvt.rfk") = "*** NOT VERIFIED" Or
                                     bl.VerifyInfo("Directory", CStr(drCS("RFServerFilePath")), "") = "*** NOT VERIFIED" Or
                                     bl.VerifyInfo("Password", CStr(drCS("RFPVTPass")), "") = "*** NOT VERIFIED" Or
                                     bl.VerifyInfo("Password", CStr(drCS("RFServerMP")), "") = "*** NOT VERIFIED") Then
            lblErrCompany.Text = lblErrCompany.Text & "<li>Invalid Company Settings" & buildLink("AdminPage", "Company") & "</li>"
            pnlCommonAlerts.Visible = True
        End If
        If Session("TrialLicense") = True Then
            lblErrCompany.Text = lblErrCompany.Text & "<li>This is a trial License. Please contact Valrabex Enterprise to get the Production license file for your organization</li>"
            pnlCommonAlerts.Visible = True
        End If

        lblActiveCAL.Text = CStr(Session("CALCountValue"))

        lblExpirationDate.Text = CStr(Session("AMPaidTillValue"))
        ' Warns when expiry is within two months. For an expiry 45 days away the label gets the
        ' warn class and the text reads "( 45 )" days.
        If Session("AMPaidTillValue") <= DateAdd(DateInterval.Month, 2, Now) Then
            lblExpirationDate.CssClass += "warn"

            lblErrExpirationDate.Text = lblErrExpirationDate.Text & "<li>Your License file is due to expire in ( " & DateDiff(DateInterval.Day, Now, CDate(Session("AMPaidTillValue"))) & " ) days, which will disable your Console. Please contact Valrabex to purchase or extend your license</li>"
            pnlCommonAlerts.Visible = True
        End If

        ' Takes the parent directory twice from the application base directory and reads
        ' ReadMe.txt there. A missing file gives the .NET placeholder time of year 1601, so no
        ' release notice appears.
        Dim datTest As Date = System.IO.File.GetLastWriteTimeUtc(Directory.GetParent(Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString() & "\ReadMe.txt")
        ' The release notice shows for seven days after ReadMe.txt was last written, with both
        ' sides compared in UTC.
        If DateAdd(DateInterval.Day, 7, datTest) >= DateTime.UtcNow Then
            lblReleaseNotes.Text = "<li> * New Release ( " & datTest.ToString("d") & " ):" & buildLink("AdminPage", "Documentation") & "</li>"
            pnlInfo.Visible = True
        End If

    End Sub


    Protected Sub btnLogout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        Try
            Dim intTempCID As Integer

            blC.trace(" ", boolDebug, strDebugLocation)
            blC.trace("JALVIRIOConsole.Master - btnLogout_Click", boolDebug, strDebugLocation)

            ' The company ID is saved across ClearSession and put back, so it remains in session
            ' after logout. A missing value becomes 0.
            intTempCID = Session("CID")
            bl.ClearSession(Session)
            Session("CID") = intTempCID
            Session("RedirectText") = "Thank you for using the Valrabex Management Console. You are now logged out."

            Response.Redirect("../index.aspx")
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valJALVIRIOConsole.ErrorMessage = strErr
                valJALVIRIOConsole.IsValid = False
            End If
        End Try
    End Sub

#End Region 'Methods

End Class
