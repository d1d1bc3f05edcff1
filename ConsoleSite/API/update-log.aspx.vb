' Acknowledges a log update from an authenticated client. Once cGS.LoadToolbox accepts the request
' body, no update call is made here; only a fixed status reply is built. On rejection or an
' exception the reply is the failure XML, and the reply is traced in debug mode.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class API_update_log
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
            so_jalvirio.trace("update-log", boolDebugMode, strDebugLocation)
            ' *** END DEBUG LINE ***
            If cGS.LoadToolbox(cGS.ProcessInputStream(HttpContext.Current.Request.InputStream), False) Then
                cGS.AuthenticationSuccessXML()
                ' returnValue is still empty here, so the reply is CRLF, Status: Success, CRLF and
                ' then "Message: " with nothing after it.
                returnValue = returnValue & vbCrLf & "Status: Success" & vbCrLf & "Message: " & returnValue
            Else
                ' A rejected body yields failure XML with an empty message.
                returnValue = cGS.AuthenticationFailedXML("")
            End If
        Catch ex As Exception
            ' An exception from parsing yields failure XML carrying its message.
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
