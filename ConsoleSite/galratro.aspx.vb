' A login page for the console. The login button runs ValidateUser, which checks the typed
' credentials and copies the first user row into session. On success it runs Login, which reads
' the license file and gathers the live domain, server ID, database server and database name.
' Login compares those with the license and stores a signature in Session("LicData"). Any error
' text goes to valLogin; otherwise the login is recorded and the browser is sent to the admin
' page. Login depends on loginDataSet and Session("CID") from a successful ValidateUser in the
' same request, because page fields do not survive between requests.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.SessionState
Imports System.Configuration
Imports System.Reflection
Imports System.Web.Profile
Imports System.Net.NetworkInformation

Imports BL
Imports CALRAZO

Partial Class galratro : Inherits System.Web.UI.Page : Implements System.Web.SessionState.IRequiresSessionState

	Dim blConsole As New BL.JALVIRIOConsoleBL
	Dim blC As New BL.JALVIRIOCommon

	''' <summary>
	''' Debug tracing is on only when DebugMode is exactly "1"; a missing or other value turns it
	''' off. Every trace call on this page passes these two values.
	''' </summary>
	Dim boolDebug As Boolean = System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1"
	Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation")

	''' <summary>
	''' Login fills these. At the end, any non-empty strErr blocks the redirect.
	''' </summary>
	Dim strErr As String = ""
	Dim boolErr As Boolean = False
	Dim loginDataSet As DataSet

	''' <summary>
	''' License values start at False, empty or zero on each request. Login passes them to
	''' ParseConsoleLicense and then reads them back, so they hold whatever that call leaves.
	''' </summary>
	Dim TB As Boolean = False
	Dim RFConsole As Boolean = False
	Dim GSConsole As Boolean = False
	Dim FCConsole As Boolean = False
	Dim PWAudit As Boolean = False
	Dim PWChanger As Boolean = False
	Dim PWSync As Boolean = False
	Dim SecureLogin As Boolean = False
	Dim FormFiller As Boolean = False
	Dim CompanyValue As String = ""
	Dim DomainValue As String = ""
	Dim ServerIDValue As String = ""
	Dim DBServerValue As String = ""
	Dim DatabaseValue As String = ""
	Dim CALCountValue As Integer = 0
	''' <summary>
	''' This has no initializer, so it starts at DateTime.MinValue. If nothing sets it, Now &gt;=
	''' AMPaidTillValue is true and the license counts as expired.
	''' </summary>
	Dim AMPaidTillValue As DateTime
	Dim OrderName As String = ""
	Dim OrderID As String = ""
	Dim SelfHosted As Boolean = False

	Dim sPath As String
	Dim nIndex As Integer

	''' <summary>
	''' Only Login sets these, from the "JALVIRIO" connection string and the machine, and compares
	''' them with the license values above.
	''' </summary>
	Dim connString As ConnectionStringSettings

	Dim ServerIDConfig As String
	Dim DBServerConfig As String
	Dim DatabaseConfig As String
	Dim DomainConfig As String

	Dim dInstrStart As Integer
	Dim dInstrEnd As Integer

	Dim da As New BL.DataAccess
	Dim boolParse As Boolean

	Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		' Session("Version") is set before lblVersion reads it back on the same line below.
		Session("Version") = CALRAZO.Common.ServerVersion 'Delivered by CALRAZO.Common
		lblCopyright.Text = "Copyright © 2011-" & Year(Now()).ToString : lblVersion.Text = "Version " & Session("Version")

		blC.trace(" ", boolDebug, strDebugLocation)
		blC.trace("Default.Master - Page_Load | Version: " & lblVersion.Text, boolDebug, strDebugLocation)

		' Analytics script is registered only when the GSOnlineAPI setting matches this exact
		' string, trailing slash included.
		If System.Configuration.ConfigurationManager.AppSettings("GSOnlineAPI") = "http://api-host.example/API/" Then
			Dim o As New JALVIRIOCompany
			o.SetAnalytics(Page.ClientScript)
		End If

	End Sub

	''' <summary>
	''' Returns True when UserLogin gives back any row in its second table (index 1). Only the first
	''' row is used. On failure, valLogin is marked invalid and nothing is written to session.
	''' </summary>
	Private Function ValidateUser() As Boolean

		Dim boolReturn As Boolean

		blC.trace("_Default - ValidateUser()", boolDebug, strDebugLocation)

		' This runs before UserLogin with the same email and password text, so the order of the
		' two calls is kept.
		blConsole.sEncryptAllPW(txtEmailLogin.Text.ToString, txtPasswordLogin.Text.ToString, boolDebug, strDebugLocation)

		blC.trace(" UserLogin - Email: " & txtEmailLogin.Text.ToString, boolDebug, strDebugLocation)

		loginDataSet = blConsole.UserLogin(txtEmailLogin.Text.ToString, txtPasswordLogin.Text.ToString)

		' The result must contain at least two tables; Tables(1) is read here without a check.
		blC.trace("  Rows.Count: " & loginDataSet.Tables(1).Rows.Count, boolDebug, strDebugLocation)

		If loginDataSet.Tables(1).Rows.Count > 0 Then
			Session("LoggedIn") = True
			Session("UID") = loginDataSet.Tables(1).Rows(0)("UID").ToString
			Session("CID") = loginDataSet.Tables(1).Rows(0)("CID").ToString
			' Company ID "0" marks the JALVIRIO administrator.
			Session("JALVIRIOAdmin") = (Session("CID") = "0")
			Session("CompanyName") = loginDataSet.Tables(1).Rows(0)("CompanyName").ToString
			Session("DisplayName") = loginDataSet.Tables(1).Rows(0)("DisplayName").ToString

			' Service and ActiveDirectory both copy the Administrator column, so they always match
			' it. ReportViewer mirrors Report.
			Session("Administrator") = loginDataSet.Tables(1).Rows(0)("Administrator").ToString
			Session("Company") = loginDataSet.Tables(1).Rows(0)("Company").ToString
			Session("User") = loginDataSet.Tables(1).Rows(0)("User").ToString
			Session("Group") = loginDataSet.Tables(1).Rows(0)("Group").ToString
			Session("Report") = loginDataSet.Tables(1).Rows(0)("Report").ToString
			Session("ReportViewer") = Session("Report")
			Session("Documentation") = True 'Enabled to all now
			Session("Service") = loginDataSet.Tables(1).Rows(0)("Administrator").ToString
			Session("ActiveDirectory") = loginDataSet.Tables(1).Rows(0)("Administrator").ToString

			' This seeds CompanyValue from the login row before the license parse. Login later
			' replaces Session("CompanyName") if the license leaves a different value.
			CompanyValue = Session("CompanyName")

			'Get the path and filename for the executing assembly
			sPath = Trim$(System.Reflection.Assembly.GetExecutingAssembly.Location)
			'Find the last \
			nIndex = sPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
			' Get just the path
			sPath = sPath.Substring(0, nIndex)

			boolReturn = True

		Else
			valLogin.ErrorMessage = "Invalid UserName and/or Password. Please check your credentials and try again.<br />"
			valLogin.IsValid = False
			boolReturn = False
		End If

		blC.trace(" boolReturn: " & boolReturn, boolDebug, strDebugLocation)
		Return boolReturn

	End Function

	''' <summary>
	''' Call only after ValidateUser returns True in the same request, because this reads
	''' Session("CID") and loginDataSet.
	''' </summary>
	Private Sub Login()

		blC.trace("_Default - Login()", boolDebug, strDebugLocation)

		Try

			blC.trace("  ParseConsoleLicense", boolDebug, strDebugLocation)
			boolParse = blConsole.ParseConsoleLicense(Server.MapPath("JALVIRIOConsoleLicense.xml"), "JALVIRIO Enterprise Managed Console", TB, RFConsole, GSConsole, FCConsole, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, Session("CID"), CompanyValue, DomainValue, ServerIDValue, DBServerValue, DatabaseValue, CALCountValue, AMPaidTillValue, OrderName, OrderID, SelfHosted, boolDebug, strDebugLocation)

			blC.trace("  boolParse: " & boolParse & " | OrderName: " & OrderName & " | OrderID: " & OrderID, boolDebug, strDebugLocation)

			' If the machine reports no domain, the license's own domain is used. The domain
			' comparison below then always passes.
			DomainConfig = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName
			DomainConfig = Trim(blC.nz(DomainConfig, ""))
			If DomainConfig = "" Then
				DomainConfig = DomainValue
			End If

			' The license's ServerIDValue must equal this value for a non-trial license.
			ServerIDConfig = blC.createID()

			connString = ConfigurationManager.ConnectionStrings("JALVIRIO")

			' The connection string must start with "server=" and have "database=" next, each
			' ended by ";". For "server=db1;database=jalvirio;uid=x" the server start is 1+7=8 and the
			' first ";" is at 11, giving Mid(8, 3) = "db1".
			dInstrStart = InStr(connString.ConnectionString, "server=") + 7
			dInstrEnd = InStr(connString.ConnectionString, ";")
			DBServerConfig = Mid(connString.ConnectionString, dInstrStart, dInstrEnd - dInstrStart)
			dInstrStart = InStr(connString.ConnectionString, "database=") + 9
			' The database value ends at the first ";" after the server's ";". In the example,
			' "database=" starts at 12 (value from 21) and the next ";" is at 13+11=24, giving
			' "jalvirio". Without that ";", the length is negative and Mid throws into the Catch below.
			dInstrEnd = InStr(Mid(connString.ConnectionString, dInstrEnd + 1), ";") + dInstrEnd
			DatabaseConfig = Mid(connString.ConnectionString, dInstrStart, dInstrEnd - dInstrStart)

			blC.trace("  GenerateSignature: " & IIf(TB = True, "TB ", "") & IIf(RFConsole = True, "RFConsole ", "") & IIf(GSConsole = True, "GSConsole ", "") & IIf(FCConsole = True, "FCConsole ", "") & IIf(PWAudit = True, "PWAudit ", "") & IIf(PWChanger = True, "PWChanger ", "") & IIf(PWSync = True, "PWSync ", "") & IIf(SecureLogin = True, "SecureLogin ", "") & IIf(FormFiller = True, "FormFiller ", "") & " | " & CompanyValue & " | " & DomainConfig & " | " & ServerIDConfig & " | " & DBServerConfig & " | " & DatabaseConfig & " | " & CALCountValue & " | " & AMPaidTillValue & " | " & OrderName & " | " & OrderID & " | " & SelfHosted, boolDebug, strDebugLocation)

			' The signature is built from the live environment values, not the license ones. It is
			' stored even when the parse failed.
			Session("LicData") = blConsole.GenerateSignature(TB, RFConsole, GSConsole, FCConsole, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, CompanyValue, DomainConfig, ServerIDConfig, DBServerConfig, DatabaseConfig, CALCountValue, AMPaidTillValue, OrderName, OrderID, SelfHosted)

			' A failed parse sets both flags, so the message below is appended and the user sees
			' both texts.
			If boolParse = False Then
				strErr = "The license file has been edited and is no longer valid. Please contact Northwind Software to purchase the Production version or for more information regarding your license."
				boolErr = True
			Else

				If CompanyValue <> Session("CompanyName") Then
					Session("CompanyName") = CompanyValue
				End If

				Session("RFConsole") = RFConsole
				Session("GSConsole") = GSConsole
				Session("FCConsole") = FCConsole

				' Column text is stored when the feature is licensed, and Boolean False when it is
				' not. Code that reads these session keys gets either type.
				If Session("RFConsole") = True Then
					Session("RFFile") = loginDataSet.Tables(1).Rows(0)("RFFile").ToString
					Session("TemplateBuilder") = loginDataSet.Tables(1).Rows(0)("TemplateBuilder").ToString
				Else
					Session("RFFile") = False
					Session("TemplateBuilder") = False
				End If

				If Session("GSConsole") = True Then
					Session("GSJob") = loginDataSet.Tables(1).Rows(0)("GSJob").ToString
				Else
					Session("GSJob") = False
				End If

				' FCFile is False whatever FCConsole holds.
				Session("FCFile") = False
				Session("CALCountValue") = CALCountValue
				Session("AMPaidTillValue") = AMPaidTillValue
				Session("TrialLicense") = False

				blC.trace("  CompanyName: " & Session("CompanyName") & " | AMPaidTillValue: " & (Now < AMPaidTillValue) & " | Domain: " & (DomainValue = DomainConfig) & " | ServerID: " & (ServerIDValue = ServerIDConfig) & " | DBServer: " & (DBServerValue = DBServerConfig) & " | Database: " & (DatabaseValue = DatabaseConfig), boolDebug, strDebugLocation)

				' A trial license is checked only for expiry. Any other license must also match on
				' all four environment values. Example: paid until tomorrow, but a database server
				' of "db2" against a licensed "db1" sets boolErr.
				If Session("CompanyName") = "JALVIRIOConsole_Trial" Then
					Session("TrialLicense") = True
					If Now >= AMPaidTillValue Then
						boolErr = True
					End If
				Else
					If Now >= AMPaidTillValue Or DomainValue <> DomainConfig Or ServerIDValue <> ServerIDConfig Or DBServerValue <> DBServerConfig Or DatabaseValue <> DatabaseConfig Then
						boolErr = True
					End If
				End If
			End If

			' boolErr always leaves strErr non-empty, so the Finally block below blocks the
			' redirect.
			If boolErr Then
				strErr = strErr & "<br /> This software has expired or been moved to a different environment. Please contact Northwind Software to purchase the Production version or for more information regarding your license."
			End If

		Catch ex As Exception
			blC.ProcessUnhandledException(ex, strErr)
		Finally
			' Finally runs after both the normal and exception paths, so strErr alone decides
			' between showing errors and redirecting.
			If strErr <> "" Then

				valLogin.ErrorMessage = strErr
				valLogin.IsValid = False
			Else
				' A "Login" action is recorded with the session user and company IDs before the
				' redirect.
				da.JALVIRIOUser("Login", Session("UID"), Session("CID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", 0, False, False)
				Response.Redirect("~/Admin/Admin.aspx")
			End If
		End Try

	End Sub

	Protected Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click

		blC.trace("_galratro - btnLogin_Click", boolDebug, strDebugLocation)

		Dim boolValidateUser As Boolean = ValidateUser()

		If boolValidateUser = True Then
			Login()
		End If

	End Sub

	''' <summary>
	''' Every check runs and appends its own message, so several errors can show at once. A blank
	''' password and a blank confirmation produce the same text twice. The result is whatever
	''' IsValid holds after the checks.
	''' </summary>
	Private Function ValidateRegister() As Boolean
		blC.trace("_galratro - ValidateRegister()", boolDebug, strDebugLocation)

		valRegister.ErrorMessage = ""
		If Trim(txtCompanyRegister.Text) = "" Then
			valRegister.ErrorMessage &= "Company Name must not be blank.<br />"
			valRegister.IsValid = False
		End If
		If Trim(txtEmailRegister.Text) = "" Then
			valRegister.ErrorMessage &= "Email Address must not be blank.<br />"
			valRegister.IsValid = False
		End If
		If Trim(txtPasswordRegister.Text) = "" Then
			valRegister.ErrorMessage &= "Password must not be blank.<br />"
			valRegister.IsValid = False
		End If
		If Trim(txtPasswordConfirmRegister.Text) = "" Then
			valRegister.ErrorMessage &= "Password must not be blank.<br />"
			valRegister.IsValid = False
		End If
		' Both values are trimmed before they are compared, so "abc " and "abc" count as matching.
		If Trim(txtPasswordRegister.Text) <> Trim(txtPasswordConfirmRegister.Text) Then
			valRegister.ErrorMessage &= "Password / Confirmation must match.<br />"
			valRegister.IsValid = False
		End If

		blC.trace(" boolReturn: " & valRegister.IsValid, boolDebug, strDebugLocation)
		Return valRegister.IsValid

	End Function

	Private Function Register() As Boolean
		blC.trace("_galratro - Register()", boolDebug, strDebugLocation)

		blC.trace(" boolReturn: " & False, boolDebug, strDebugLocation)
		Return False

	End Function

	''' <summary>
	''' After a successful Register, the registration email and password are copied into the login
	''' boxes because ValidateUser reads only those boxes. ValidateUser and then Login run as they
	''' do for the login button.
	''' </summary>
	Protected Sub btnRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.Click

		blC.trace("_galratro - btnRegister_Click", boolDebug, strDebugLocation)

		If ValidateRegister() Then
			If Register() Then
				txtEmailLogin.Text = txtEmailRegister.Text
				txtPasswordLogin.Text = txtPasswordRegister.Text
				If ValidateUser() Then
					Login()
				End If
			End If
		End If

	End Sub

End Class
