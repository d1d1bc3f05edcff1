' Runs the console's sign-in page: the login button checks the entered credentials against the
' database, then checks the console license before sending the user to the dashboard. ValidateUser
' must run before Login, because it fills loginDataSet and the session identity that Login reads.
' Login parses the license XML beside the page, builds a signature from the license and the local
' environment, and keeps it in Session("LicData"). Errors gather in strErr, and a non-empty strErr
' at the end keeps the user on the page through the valLogin validator instead of redirecting.
' When the license check fails, the send button appears so the stored signature can be mailed.
Imports System.Data
Imports System.Web.Security.AntiXss
Imports System.Web.HttpContext
Imports System.Web.HttpRequest
Imports System.Web.HttpResponse
Imports System.Web.HttpApplication
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Configuration
Imports System.Net.NetworkInformation

''' <summary>
''' Each request gets a new page instance, so every field below starts from its initial value on
''' each postback; anything needed across requests is kept in Session.
''' </summary>
Public Class DefaultNew
    Inherits System.Web.UI.Page

    Protected WithEvents valSummary As ValidationSummary
    Protected WithEvents lblInfo As Label
    Protected WithEvents Email As TextBox
    Protected WithEvents valLogin As CustomValidator
    Protected WithEvents Password As TextBox
    Protected WithEvents btnLogin As Button
    Protected WithEvents btnSendLicData As Button
    Protected WithEvents btnCreateLicFile As Button
    Protected WithEvents lblHostedHeader As Label

    Private bl As New BL.JALVIRIOConsoleBL
    Private blC As New BL.JALVIRIOCommon

    ''' <summary>
    ''' Tracing is on only when the DebugMode setting is exactly "1"; both values are passed to
    ''' every trace call on the page.
    ''' </summary>
    Private boolDebug As Boolean = ConfigurationManager.AppSettings("DebugMode") = "1"
    Private strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")
    ''' <summary>
    ''' strErr collects HTML messages, each prefixed with "&lt;br /&gt;" so they stack; a non-empty
    ''' value at the end fails valLogin, and an empty one lets Login redirect. boolErr marks a
    ''' failed license check.
    ''' </summary>
    Private strErr As String = ""
    Private boolErr As Boolean = False
    ''' <summary>
    ''' Filled by ValidateUser and read again in Login for the RFFile, TemplateBuilder and GSJob
    ''' rights, so Login is only called after a successful ValidateUser.
    ''' </summary>
    Private loginDataSet As Data.DataSet

    ''' <summary>
    ''' License flags and values as they stand after ParseConsoleLicense in Login; they are compared
    ''' with the local values and passed into the signature.
    ''' </summary>
    Private TB As Boolean = False
    Private RFConsole As Boolean = False
    Private GSConsole As Boolean = False
    Private FCConsole As Boolean = False
    Private PWAudit As Boolean = False
    Private PWChanger As Boolean = False
    Private PWSync As Boolean = False
    Private SecureLogin As Boolean = False
    Private FormFiller As Boolean = False
    Private CompanyValue As String = ""
    Private DomainValue As String = ""
    Private ServerIDValue As String = ""
    Private DBServerValue As String = ""
    Private DatabaseValue As String = ""
    Private CALCountValue As Integer = 0
    Private AMPaidTillValue As Date
    Private OrderName As String = ""
    Private OrderID As String = ""
    Private SelfHosted As Boolean = False

    Private sPath As String
    Private nIndex As Integer

    ''' <summary>
    ''' Describe the machine and database this copy runs on. Login gathers them and compares them
    ''' with the licensed domain, server ID, database server and database.
    ''' </summary>
    Private connString As ConnectionStringSettings
    Private ServerIDConfig As String
    Private DBServerConfig As String
    Private DatabaseConfig As String
    Private DomainConfig As String
    Private dInstrStart As Integer
    Private dInstrEnd As Integer
    Private da As New BL.DataAccess
    Private boolParse As Boolean

#Region "Methods"
    ''' <summary>
    ''' Returns True when the login query yields at least one row in its second table. It then
    ''' copies identity and rights from the first such row into Session. On failure it appends a
    ''' message to strErr and returns False.
    ''' </summary>
    Private Function ValidateUser() As Boolean
        blC.trace("_Default - ValidateUser()", boolDebug, strDebugLocation)
        Dim boolReturn As Boolean

        ' Runs with the entered email and password before the login query, so it happens on every
        ' attempt, whether it succeeds or not.
        bl.sEncryptAllPW(Email.Text.ToString, Password.Text.ToString, boolDebug, strDebugLocation)
        blC.trace(" UserLogin - Email: " & Email.Text.ToString(), boolDebug, strDebugLocation)
        loginDataSet = bl.UserLogin(Email.Text.ToString, Password.Text.ToString())
        blC.trace("  Rows.Count: " & loginDataSet.Tables(1).Rows.Count, boolDebug, strDebugLocation)
        ' Only the second table of the result is examined; no rows there means the credentials
        ' were rejected.
        If loginDataSet.Tables(1).Rows.Count > 0 Then
            'User was successfully authenticated
            Session("LoggedIn") = True
            ' Session("Version") is later included in the license mail from btnSendLicData_Click.
            Session("Version") = CALRAZO.Common.ServerVersion
            Session("UID") = loginDataSet.Tables(1).Rows(0).Item("UID").ToString
            Session("CID") = loginDataSet.Tables(1).Rows(0).Item("CID").ToString
            ' This compares rather than assigns, so JALVIRIOAdmin is True only when the user's CID is
            ' "0".
            Session("JALVIRIOAdmin") = Session("CID") = "0"
            Session("CompanyName") = loginDataSet.Tables(1).Rows(0).Item("CompanyName").ToString

            'Start Of Add-On code
            Session("DisplayName") = loginDataSet.Tables(1).Rows(0).Item("DisplayName").ToString
            Session("Administrator") = loginDataSet.Tables(1).Rows(0).Item("Administrator").ToString
            Session("Company") = loginDataSet.Tables(1).Rows(0).Item("Company").ToString
            Session("User") = loginDataSet.Tables(1).Rows(0).Item("User").ToString
            Session("Group") = loginDataSet.Tables(1).Rows(0).Item("Group").ToString
            Session("Report") = loginDataSet.Tables(1).Rows(0).Item("Report").ToString
            ' The report links open ReportViewer.aspx, whose right is the Report right.
            Session("ReportViewer") = Session("Report")
            Session("Documentation") = True
            Session("Service") = loginDataSet.Tables(1).Rows(0).Item("Administrator").ToString 'Uses the same rights as Administrator

            Session("ActiveDirectory") = loginDataSet.Tables(1).Rows(0).Item("Administrator").ToString 'Uses the same rights as Administrator
            'End Of Add-On code


            CompanyValue = Session("CompanyName")
            ' Reduces the assembly path to its folder by cutting at the last separator; for
            ' example, "C:\app\bin\site.dll" becomes "C:\app\bin".
            sPath = Trim(System.Reflection.Assembly.GetExecutingAssembly().Location)
            nIndex = sPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
            sPath = sPath.Substring(0, nIndex)

            boolReturn = True
        Else
            strErr = strErr & "<br />Invalid UserName and/or Password. Please check your credentials and try again."
            boolReturn = False
        End If
        blC.trace(" boolReturn: " & boolReturn, boolDebug, strDebugLocation)
        Return boolReturn
    End Function

    ''' <summary>
    ''' Checks the console license for the user ValidateUser signed in. Every outcome goes through
    ''' the Finally block, which either shows strErr or records the logon and redirects to the
    ''' dashboard.
    ''' </summary>
    Private Sub Login()
        blC.trace("_Default - Login()", boolDebug, strDebugLocation)
        Try
            blC.trace("  ParseConsoleLicense", boolDebug, strDebugLocation)
            'Parse the JALVIRIOConsoleLicense.xml file
            boolParse = bl.ParseConsoleLicense(Server.MapPath("JALVIRIOConsoleLicense.xml"), "JALVIRIO Enterprise Managed Console", TB, RFConsole, GSConsole, FCConsole, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, Session("CID"), CompanyValue, DomainValue, ServerIDValue, DBServerValue, DatabaseValue, CALCountValue, AMPaidTillValue, OrderName, OrderID, SelfHosted, boolDebug, strDebugLocation)
            blC.trace("  boolParse: " & boolParse & " | OrderName: " & OrderName & " | OrderID: " & OrderID, boolDebug, strDebugLocation)
            'Gather the local values
            DomainConfig = Trim(blC.nz(Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName, ""))
            If DomainConfig = "" Then
                DomainConfig = DomainValue
            End If
            ServerIDConfig = blC.createID()
            ' If no "JALVIRIO" connection string exists, the parsing below throws, and the Catch
            ' block handles the error.
            connString = ConfigurationManager.ConnectionStrings("JALVIRIO")
            ' The parsing expects "server=" as the first key and "database=" as the second, each
            ' ended by ";". For example, with "server=db1;database=jalvirio;" the server starts at
            ' 1+7=8, the first ";" is at 11, and Mid(s,8,3) gives "db1".
            dInstrStart = InStr(connString.ConnectionString, "server=") + 7
            dInstrEnd = InStr(connString.ConnectionString, ";")
            DBServerConfig = Mid(connString.ConnectionString, dInstrStart, dInstrEnd - dInstrStart)
            ' Continuing the example, the database starts at 12+9=21. The next ";" after position
            ' 11 is at 13+11=24, so Mid(s,21,3) gives "jalvirio".
            dInstrStart = InStr(connString.ConnectionString, "database=") + 9
            dInstrEnd = InStr(Mid(connString.ConnectionString, dInstrEnd + 1), ";") + dInstrEnd
            DatabaseConfig = Mid(connString.ConnectionString, dInstrStart, dInstrEnd - dInstrStart)
            ' The signature uses the local domain, server ID, database server and database instead
            ' of the licensed ones, so it describes where the console now runs. It is stored
            ' whether or not the parse succeeded.
            blC.trace("  GenerateSignature: " & IIf(TB, "TB ", "") & IIf(RFConsole, "RFConsole ", "") & IIf(GSConsole, "GSConsole ", "") & IIf(FCConsole, "FCConsole ", "") & IIf(PWAudit, "PWAudit ", "") & IIf(PWChanger, "PWChanger ", "") & IIf(PWSync, "PWSync ", "") & IIf(SecureLogin, "SecureLogin ", "") & IIf(FormFiller, "FormFiller ", "") & " | " & CompanyValue & " | " & DomainConfig & " | " & ServerIDConfig & " | " & DBServerConfig & " | " & DatabaseConfig & " | " & CALCountValue & " | " & AMPaidTillValue & " | " & OrderName & " | " & OrderID & " | " & SelfHosted, boolDebug, strDebugLocation)
            'Create a LicData value
            Session("LicData") = bl.GenerateSignature(TB, RFConsole, GSConsole, FCConsole, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, CompanyValue, DomainConfig, ServerIDConfig, DBServerConfig, DatabaseConfig, CALCountValue, AMPaidTillValue, OrderName, OrderID, SelfHosted)
            'Check to see if the file was changed or an old version
            If boolParse = False Then
                ' This assignment replaces any earlier text. Setting boolErr then also appends the
                ' expiry message below, so the user sees both messages.
                strErr = "The license file has been edited and is no longer valid. Please contact Valrabex Systems to purchase the Production version or for more information regarding your license."
                boolErr = True
            Else
                'If they have a valid license that hasn't been edited
                'Update the session variables
                If CompanyValue <> Session("CompanyName") Then Session("CompanyName") = CompanyValue
                ' RF and GS rights come from the login row only when the license grants that
                ' console; otherwise they are set to False.
                Session("RFConsole") = RFConsole
                Session("GSConsole") = GSConsole
                Session("FCConsole") = FCConsole
                If Session("RFConsole") = True Then
                    Session("RFFile") = loginDataSet.Tables(1).Rows(0).Item("RFFile").ToString
                    Session("TemplateBuilder") = loginDataSet.Tables(1).Rows(0).Item("TemplateBuilder").ToString
                Else
                    Session("RFFile") = False
                    Session("TemplateBuilder") = False
                End If
                If Session("GSConsole") = True Then
                    Session("GSJob") = loginDataSet.Tables(1).Rows(0).Item("GSJob").ToString
                Else
                    Session("GSJob") = False
                End If
                ' The FC file right is always False here, whatever the FCConsole flag says.
                Session("FCFile") = False
                Session("CALCountValue") = CALCountValue
                Session("AMPaidTillValue") = AMPaidTillValue
                Session("TrialLicense") = False

                ' Logs each comparison as True or False, which shows which check caused a failure.
                blC.trace("  CompanyName: " & Session("CompanyName") & " | AMPaidTillValue: " & (Now() < AMPaidTillValue) & " | Domain: " & (DomainValue = DomainConfig) & " | ServerID: " & (ServerIDValue = ServerIDConfig) & " | DBServer: " & (DBServerValue = DBServerConfig) & " | Database: " & (DatabaseValue = DatabaseConfig), boolDebug, strDebugLocation)

                ' A trial license only has to be unexpired. The environment values are not checked
                ' for it.
                If Session("CompanyName") = "JALVIRIOConsole_Trial" Then
                    'Checks for a trial license
                    Session("TrialLicense") = True
                    ' The check uses ">=", so a license is already expired at the exact moment
                    ' stored in AMPaidTillValue.
                    If Now() >= AMPaidTillValue Then
                        boolErr = True
                    End If
                ElseIf Now() >= AMPaidTillValue Or _
                        DomainValue <> DomainConfig Or _
                        ServerIDValue <> ServerIDConfig Or _
                        DBServerValue <> DBServerConfig Or _
                        DatabaseValue <> DatabaseConfig Then
                    ' A non-trial license fails if it has expired or if any of the four
                    ' environment values differs. For example, the same file copied to a machine
                    ' whose createID result differs sets boolErr even before the expiry date.
                    boolErr = True
                End If
            End If
            ' A failed check always leaves strErr non-empty, so the Finally block shows the
            ' message instead of redirecting. It also shows the send button for this response.
            If boolErr = True Then
                strErr = strErr & "<br /> This software has expired or been moved to a different environment. Please contact Valrabex Systems to purchase the Production version or for more information regarding your license."
                btnSendLicData.Visible = True
            End If
        Catch ex As Exception
            ' strErr is passed along, and whatever it holds afterwards decides which Finally
            ' branch runs.
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                valLogin.ErrorMessage = strErr
                valLogin.IsValid = False
            Else
                'Add the Logon Events to the Audit table.
                da.JALVIRIOUser("Login", Session("UID"), Session("CID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)
                Response.Redirect("~/Management/Dashboard.aspx")
            End If
        End Try
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Mails the signature and version that an earlier Login stored in Session. The button is
    ''' reachable only after a response in which Login failed the license check.
    ''' </summary>
    Protected Sub btnSendLicData_Click(sender As Object, e As EventArgs) Handles btnSendLicData.Click
        Dim strErrReturn As String = ""

        blC.trace("_Default - btnSendLicData_Click", boolDebug, strDebugLocation)
        lblInfo.Text = ""
        Dim strBody As String = "License File String: | " & Session("LicData") & " | " & vbCrLf & vbCrLf & "Version: " & Session("Version") & vbCrLf
        blC.SendMailMessage("licensing@vendor.example", "", "", "Valrabex Management Console - License File", strBody, strErrReturn, "String", boolDebug, strDebugLocation)
        ' Shows the returned error text through blC.nz, with the confirmation message as its
        ' fallback.
        lblInfo.Text = blC.nz(strErrReturn, "Data has been sent to Valrabex Systems for License File Creation")
    End Sub

    ''' <summary>
    ''' Checks the credentials, rewrites the license file using the company from the login row, and
    ''' then runs Login. Login therefore parses the file as it is after the update.
    ''' </summary>
    Protected Sub btnCreateLicFile_Click(sender As Object, e As EventArgs) Handles btnCreateLicFile.Click
        blC.trace("_Default - btnCreateLicFile_Click", boolDebug, strDebugLocation)
        If ValidateUser() Then
            'Update the JALVIRIOConsoleLicense.xml file
            blC.trace("  UpdateLicenseFile", boolDebug, strDebugLocation)
            bl.UpdateLicenseFile(Server.MapPath("JALVIRIOConsoleLicense.xml"), "JALVIRIO Enterprise Managed Console", CompanyValue, boolDebug, strDebugLocation)

            Login()
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Hidden on every request; only a failed license check in Login shows it again.
            btnSendLicData.Visible = False
            If Email.Text = "" Then
                Email.Focus()
            Else
                Password.Focus()
            End If

            ' Shows the hosted heading when either API setting matches its configured hosted
            ' address.
            If ConfigurationManager.AppSettings("GSOnlineAPI") = "http://hosted.example/API/" Or
               ConfigurationManager.AppSettings("RFOnlineAPI") = "https://online.roboform.com" Then
                lblHostedHeader.Text = "<h2><b>Hosted Solution:</b></h2>"
            End If

            ' On first load the debug settings are read again, and the messages handed over
            ' through Session are shown once. Each is then cleared so it does not return on later
            ' requests.
            If Not IsPostBack Then
                boolDebug = ConfigurationManager.AppSettings("DebugMode")
                strDebugLocation = ConfigurationManager.AppSettings("DebugLocation")
                blC.trace(" ", boolDebug, strDebugLocation)
                blC.trace("_Default - Page_Load", boolDebug, strDebugLocation)
                valLogin.IsValid = True
                If Session("ErrText") <> "" Then
                    strErr = "<br />(" + Session("ErrText") + ")"
                    Session("ErrText") = ""
                End If
                If Session("RedirectText") <> "" Then
                    lblInfo.Text = Session("RedirectText")
                    Session("RedirectText") = ""
                End If
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            ' Any message from the session hand-off or from an exception fails the validator, so
            ' the summary shows it on the first view.
            If strErr <> "" Then
                valLogin.ErrorMessage = strErr
                valLogin.IsValid = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Login runs only when the credentials are accepted; otherwise the validator shows the message
    ''' that ValidateUser added to strErr.
    ''' </summary>
    Protected Sub btnLogin_Click(sender As Object, e As System.EventArgs) Handles btnLogin.Click
        blC.trace("_Default - btnLogin_Click", boolDebug, strDebugLocation)
        If ValidateUser() Then
            'Parse the Local machine
            Login()
        Else
            valLogin.ErrorMessage = strErr
            valLogin.IsValid = False
        End If
    End Sub

#End Region

End Class
