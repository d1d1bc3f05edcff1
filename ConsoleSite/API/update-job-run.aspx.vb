' Records a progress update for a job run from an authenticated client. The call is the same as
' finish-job-run: cGS.LoadToolbox parses the body, and the run id, folders, exit code, standard
' error and the three counts go to updGSStatus_ParsedLog. The result string is written back with a
' status line. On failure or any exception the reply is the failure XML, and the reply is traced
' in debug mode.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class API_update_job
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim returnValue As String = ""
        Dim s_jalvirio As New BL.JALVIRIOConsoleBL
        Dim so_jalvirio As New BL.JALVIRIOCommon
        Dim dao_jalvirio As New BL.DataAccess
        Dim cGS As New GalraTroConsole
        Dim boolDebugMode As Boolean = (System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1")
        Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation") & "API\\"
        Try
            ' *******************
            ' *** DEBUG LINE  ***
            ' *******************
            so_jalvirio.trace(" ", boolDebugMode, strDebugLocation)
            so_jalvirio.trace("update-job-run", boolDebugMode, strDebugLocation)
            ' *** END DEBUG LINE ***
            If cGS.LoadToolbox(cGS.ProcessInputStream(HttpContext.Current.Request.InputStream), False) Then
                cGS.AuthenticationSuccessXML()
                ' The run id comes from cGS.intJSID as parsed from the body; the unused slots get
                ' zero or empty values.
                returnValue = s_jalvirio.updGSStatus_ParsedLog(cGS.drUser.Item("UID").ToString, cGS.intJID, cGS.intCID, cGS.intJSID, cGS.strDistributionValue, cGS.strJobName, "", "", cGS.strLeftFolder, cGS.strRightFolder, cGS.strExitCode, cGS.strDeviceName, cGS.strStandardError, 0, 0, "", 0, 0, "", cGS.intNumChanges, cGS.intNumConflicts, cGS.intNumErrors, boolDebugMode, strDebugLocation)
                ' The result appears twice: first on its own, then after "Message: " following a
                ' Status: Success line.
                returnValue = returnValue & vbCrLf & "Status: Success" & vbCrLf & "Message: " & returnValue
            Else
                returnValue = cGS.AuthenticationFailedXML("")
            End If
        Catch ex As Exception
            ' An exception from parsing or the update becomes failure XML with its message.
            returnValue = cGS.AuthenticationFailedXML(ex.Message)
        End Try
        ' *******************
        ' *** DEBUG LINE  ***
        ' *******************
        so_jalvirio.trace("returnValue: " & returnValue, boolDebugMode, strDebugLocation)
        ' *** END DEBUG LINE ***
        Response.Write(returnValue)
    End Sub
End Class
