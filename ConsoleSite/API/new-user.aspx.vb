' Sets up a new user for an authenticated client and replies with its credentials in
' key=value&key=value form. After cGS.LoadToolbox accepts the request body, newUserSetup runs.
' Only a result starting with the fixed prefix "newUserSetup Started - Password: " counts as
' success, and the text after that prefix is the password value. A CALRAZO.SharedEncryption
' instance decrypts that value for the reply; when no email is requested, the user is first
' confirmed through ConfirmUser. The logged reply has its password masked.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class API_api_new_user
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim retString As String = ""
        Dim s_jalvirio As New BL.JALVIRIOConsoleBL
        Dim so_jalvirio As New BL.JALVIRIOCommon
        Dim cGS As New GalraTroConsole
        Dim jalvirio_common As New CALRAZO.SharedEncryption
        Dim boolDebugMode As Boolean = (System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1")
        Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation") & "API\\"
        Dim confirmResult As String
        Try
            ' *******************
            ' *** DEBUG LINE  ***
            ' *******************
            so_jalvirio.trace(" ", boolDebugMode, strDebugLocation)
            so_jalvirio.trace("new-user", boolDebugMode, strDebugLocation)
            ' *** END DEBUG LINE ***
            If cGS.LoadToolbox(cGS.ProcessInputStream(HttpContext.Current.Request.InputStream), False) Then
                ' This return value is overwritten by the newUserSetup result on the next call.
                retString = cGS.AuthenticationSuccessXML()
                ' *******************
                ' *** DEBUG LINE  ***
                ' *******************
                so_jalvirio.trace("  newUserSetup - UID: " & cGS.drUser.Item("UID").ToString & " | CID: " & cGS.intCID & " | strDeviceName: " & cGS.strDeviceName & " | boolSendEmail: " & cGS.boolSendEmail, boolDebugMode, strDebugLocation)
                ' *** END DEBUG LINE ***
                retString = s_jalvirio.newUserSetup(cGS.drUser.Item("UID").ToString, cGS.intCID, cGS.strDeviceName, cGS.boolSendEmail, boolDebugMode, strDebugLocation)
                ' The prefix test is exact and case-sensitive; any other result falls to the plain
                ' "Authentication Failed" reply.
                If (Left(retString, Len("newUserSetup Started - Password: ")) = "newUserSetup Started - Password: ") Then
                    'Crypto
                    Dim userPassword As String = Mid(retString, Len("newUserSetup Started - Password: ") + 1)
                    ' keyGenerator and then setupCipher run before either decrypt call below, and
                    ' this order is kept on both branches.
                    jalvirio_common.keyGenerator()
                    jalvirio_common.setupCipher()
                    If cGS.boolSendEmail Then
                        ' With email sending on, ConfirmUser is skipped and the reply identifies
                        ' the user by cGS.strUserName.
                        retString = "jobrunnerid=" & cGS.strUserName & "&password=" & jalvirio_common.decrypt(userPassword)
                    Else
                        ' ConfirmUser receives the password text as newUserSetup returned it, not
                        ' the decrypted form.
                        confirmResult = s_jalvirio.ConfirmUser(cGS.drUser.Item("UID").ToString, cGS.intCID, cGS.strUserName, userPassword, "", boolDebugMode, strDebugLocation)
                        If (confirmResult = "ConfirmUser Complete") Then
                            ' Only the exact text "ConfirmUser Complete" succeeds; this reply
                            ' identifies the user by cGS.intUID rather than the user name.
                            retString = "jobrunnerid=" & cGS.intUID & "&password=" & jalvirio_common.decrypt(userPassword)
                        Else
                            retString = "Authentication Failed"
                        End If
                    End If
                Else
                    ' Failures after a successful LoadToolbox are plain text, while the branches
                    ' below return failure XML.
                    retString = "Authentication Failed"
                End If
            Else
                retString = cGS.AuthenticationFailedXML("Authentication Failed")
            End If
        Catch ex As Exception
            retString = cGS.AuthenticationFailedXML(ex.Message)
        End Try
        ' *******************
        ' *** DEBUG LINE  ***
        ' *******************
        Dim logValue As String = retString
        ' The log copy keeps everything before "&password="; for example,
        ' jobrunnerid=5&password=abc is traced as jobrunnerid=5&password=****.
        If InStr(logValue, "&password=") > 0 Then
            logValue = Left(logValue, InStr(logValue, "&password=") - 1) & "&password=****"
        End If
        ' Only the masked copy is traced; Response still receives the real credentials.
        so_jalvirio.trace("retString: " & logValue, boolDebugMode, strDebugLocation)
        ' *** END DEBUG LINE ***
        Response.Write(retString)
    End Sub
End Class
