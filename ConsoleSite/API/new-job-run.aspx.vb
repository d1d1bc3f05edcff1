' Registers the start of a job run for an authenticated client. After cGS.LoadToolbox accepts the
' request body, updGSStatus_ParsedLog is called with the user, job, distribution value, job name
' and device name. Every other slot is empty or zero.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class new_job_run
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
            so_jalvirio.trace("new_job_run", boolDebugMode, strDebugLocation)
            ' *** END DEBUG LINE ***
            If cGS.LoadToolbox(cGS.ProcessInputStream(HttpContext.Current.Request.InputStream), False) Then
                cGS.AuthenticationSuccessXML()
                ' Passes the fixed value 2 in the slot where finish-job-run and update-job-run
                ' pass cGS.intJSID.
                returnValue = s_jalvirio.updGSStatus_ParsedLog(cGS.drUser.Item("UID").ToString, cGS.intJID, cGS.intCID, 2, cGS.strDistributionValue, cGS.strJobName, "", "", "", "", "", cGS.strDeviceName, "", 0, 0, "", 0, 0, "", 0, 0, 0, boolDebugMode, strDebugLocation)
                ' Replaces the update's result, so the reply is just job_run_id= plus cGS.intJID,
                ' for example job_run_id=42 for job 42.
                returnValue = "job_run_id=" & cGS.intJID
            Else
                ' LoadToolbox rejected the body, so the reply is failure XML with an empty
                ' message.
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
