''' <summary>
''' Confirms a new GalraTro device. The confirmation mail links here with the user (UID), the
''' company (CID) and the device's key; the user logs in to the console, and the device is
''' confirmed when the login is that user's.
''' </summary>
Public Class ConfirmUser
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    ''' <summary>
    ''' Login and confirmation controls; on postbacks their text and visibility are restored from
    ''' view state, because Page_Load returns early.
    ''' </summary>
    Protected WithEvents lblInfo As Label
    Protected WithEvents btnContinue As Button
    Protected WithEvents valLogin As CustomValidator
    Protected WithEvents pnlVerify As Panel
    Protected WithEvents Email As TextBox
    Protected WithEvents CustomValidator1 As CustomValidator
    Protected WithEvents Password As TextBox
    Protected WithEvents btnLogin As Button
    Protected WithEvents btnSendLicData As Button
    Protected WithEvents pnlAuthenticate As Panel

    Private bl As New BL.JALVIRIOConsoleBL
    Private blC As New BL.JALVIRIOCommon
    ''' <summary>
    ''' Debug tracing is on only when DebugMode is exactly "1".
    ''' </summary>
    Private boolDebug As Boolean = (ConfigurationManager.AppSettings("DebugMode") = "1")
    Private strDebugLocation As String = ConfigurationManager.AppSettings("DebugLocation")

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack Then Return
        ' And evaluates all three tests, and all must pass: numeric UID and CID plus a non-empty
        ' Key, as in UID=12&CID=3&Key=abc.
        If IsNumeric(Request.QueryString("UID")) And IsNumeric(Request.QueryString("CID")) And blC.nz(Request.QueryString("Key"), "") <> "" Then
            lblInfo.Text = "Please log in with your console e-mail and password to confirm your GalraTro device."
            pnlAuthenticate.Visible = True
        Else
            lblInfo.Text = "This confirmation link is not complete. Please use the link from your confirmation e-mail."
        End If
    End Sub

    Protected Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim strErr As String = ""
        Try
            bl.sEncryptAllPW(Email.Text, Password.Text, boolDebug, strDebugLocation)
            ' The second table of the login result holds the user row, and an empty table means
            ' the credentials were rejected.
            Dim login As DataTable = bl.UserLogin(Email.Text, Password.Text).Tables(1)
            ' The comparison is on strings, so a link with UID=012 fails against a row UID of 12
            ' even though both are numeric.
            If login.Rows.Count = 0 OrElse login.Rows(0)("UID").ToString <> Request.QueryString("UID") _
                OrElse login.Rows(0)("CID").ToString <> Request.QueryString("CID") Then
                strErr = "Invalid UserName and/or Password for this confirmation. Please check your credentials and try again."
                ' Returning inside Try still runs Finally, which shows strErr through the
                ' validator.
                Return
            End If
            ' As the client API's confirmation (GSConfirmUser), only a company that the licence runs for GalraTro.
            Dim company As DataRow = bl.selJALVIRIOCompany(CInt(Request.QueryString("CID"))).Tables(0).Rows(0)
            If Not bl.RunCompany("GalraTro", CInt(Request.QueryString("CID")), company("CompanyName").ToString, Server.MapPath("JALVIRIOConsoleLicense.xml"), boolDebug, strDebugLocation) Then
                strErr = "This software has expired or been moved to a different environment. Please contact Valrabex Systems to purchase the Production version or for more information regarding your license."
                Return
            End If
            ' The user name for the confirmation comes from the stored user row, not from the
            ' typed e-mail.
            Dim user As DataRow = bl.selJALVIRIOUser(CInt(Request.QueryString("UID")), CInt(Request.QueryString("CID")), "").Tables(0).Rows(0)
            Dim strResult As String = bl.ConfirmUser(Request.QueryString("UID"), CInt(Request.QueryString("CID")), user("UserName").ToString, Request.QueryString("Key"), "", boolDebug, strDebugLocation)
            ' Only this exact result string counts as success; any other text is shown inside the
            ' error message.
            If strResult = "ConfirmUser Complete" Then
                lblInfo.Text = "Your GalraTro device has been confirmed."
                pnlAuthenticate.Visible = False
                btnContinue.Visible = True
            Else
                strErr = "Your GalraTro device could not be confirmed (" & strResult & ")."
            End If
        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            ' The validator is marked invalid only when a step set an error message.
            If strErr <> "" Then
                valLogin.ErrorMessage = strErr
                valLogin.IsValid = False
            End If
        End Try
    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Response.Redirect("~/index.aspx")
    End Sub

End Class
