Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class API_default
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim retString As String = ""
        Dim s_jalvirio As New BL.JALVIRIOConsoleBL
        Dim so_jalvirio As New BL.JALVIRIOCommon
        Dim dao_jalvirio As New BL.DataAccess
        Dim cGS As New GalraTroConsole
        ' Debug mode is on only when the setting is exactly "1"; a missing setting compares as
        ' empty and leaves it off.
        Dim boolDebugMode As Boolean = (System.Configuration.ConfigurationManager.AppSettings("DebugMode") = "1")
        Dim strDebugLocation As String = System.Configuration.ConfigurationManager.AppSettings("DebugLocation") & "API\\"
        Dim ds As DataSet
        Dim dr As DataRow
        Dim tmpCmd As String
        Try
            ' *******************
            ' *** DEBUG LINE  ***
            ' *******************
            so_jalvirio.trace(" ", boolDebugMode, strDebugLocation)
            so_jalvirio.trace("get-jobs", boolDebugMode, strDebugLocation)
            ' *** END DEBUG LINE ***
            If cGS.LoadToolbox(cGS.ProcessInputStream(HttpContext.Current.Request.InputStream), False) Then
                ' Reached only when LoadToolbox accepts the parsed body; the reply text is built
                ' below, not taken from this call.
                cGS.AuthenticationSuccessXML()
                ' *******************
                ' *** DEBUG LINE  ***
                ' *******************
                so_jalvirio.trace("  getGSJobList - UID: " & cGS.drUser.Item("UID").ToString & " | CID: " & cGS.intCID & " | Interval: 3600000", boolDebugMode, strDebugLocation)
                ' *** END DEBUG LINE ***
                ds = dao_jalvirio.JALVIRIOUser("getGSJobList", cGS.drUser.Item("UID").ToString, cGS.intCID, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 3600000, "", 0, False, False)
                ' The options header always comes first, so a list with no jobs still returns this
                ' one line.
                retString = "options /create-folder-if-notfound=yes " & vbCrLf
                For Each dr In ds.Tables(0).Rows
                    ' Compares the first len("job-delete") characters of the trimmed command, so
                    ' delete jobs are never sent or marked.
                    If Not (Left(Trim(dr("Command").ToString), Len("job-delete")) = "job-delete") Then
                        ' Rows rejected by the filter for this client address are neither emitted
                        ' nor given a status update.
                        If cGS.ProccessFilter(dr("Filter").ToString, Context.Request.UserHostAddress) Then
                            ' If the command has neither "/sync" nor "/analyze", InStr returns 0,
                            ' so the kept text starts at the command's eighth character.
                            tmpCmd = dr("Command").ToString
                            ' Keeps only the text after the job's action, "/sync" (5 characters)
                            ' or "/analyze" (8), so "x /sync /a" becomes " /a".
                            If InStr(tmpCmd, "/sync") > 0 Then tmpCmd = " " & Mid(tmpCmd, InStr(tmpCmd, "/sync") + 5) Else tmpCmd = " " & Mid(tmpCmd, InStr(tmpCmd, "/analyze") + 8)
                            ' For example, JID 7, name Docs and command "x /sync /a" give the line
                            ' job "7:Docs" followed by /a, then /create-if-not-found=yes, ending
                            ' in CRLF.
                            retString = retString & "job """ & dr("JID").ToString() & ":" & dr("JobName").ToString() & """ " & tmpCmd & " /create-if-not-found=yes " & vbCrLf
                            ' Each emitted job gets status 1 with a new GUID, one call per row, in
                            ' row order.
                            s_jalvirio.updGSStatus(cGS.drUser.Item("UID").ToString, dr("JID").ToString, cGS.intCID, 1, Guid.NewGuid.ToString(), boolDebugMode, strDebugLocation)
                        End If
                    End If
                Next
                ' Runs once after the loop, even if no job was emitted, with -4 in the job slot
                ' and status 4.
                s_jalvirio.updGSStatus(cGS.drUser.Item("UID").ToString, -4, cGS.intCID, 4, "getGSJobList", boolDebugMode, strDebugLocation)
            Else
                retString = cGS.AuthenticationFailedXML("")
            End If
        Catch ex As Exception
            ' Any exception, including one from the query or a status update, replaces the partial
            ' job list with failure XML carrying the exception message.
            retString = cGS.AuthenticationFailedXML(ex.Message)
        End Try
        ' *******************
        ' *** DEBUG LINE  ***
        ' *******************
        so_jalvirio.trace("returnValue: " & retString, boolDebugMode, strDebugLocation)
        ' *** END DEBUG LINE ***
        Response.Write(retString)
    End Sub

End Class
