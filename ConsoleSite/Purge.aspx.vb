Imports System.Windows, System.Web, System.Web.UI.WebControls, BL, System.Configuration
Partial Class Admin_Purge
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState
    Dim blC As New BL.JALVIRIOCommon
    Dim bl As New BL.JALVIRIOConsoleBL
    Dim da As New BL.DataAccess
    Dim strErr As String = ""
    Dim boolDebug As Boolean
    Dim strDebugLocation As String
    ''' <summary>
    ''' Runs the purge for the current session's company only when the checkbox is ticked, and
    ''' reports the outcome through lblResults or valUser.
    ''' </summary>
    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            boolDebug = ConfigurationManager.AppSettings("DebugMode")
            strDebugLocation = ConfigurationManager.AppSettings("DebugLocation")
            If chkAgree.Checked Then
                ' Only the action word "PURGE" and the session value under "CID" are specific to
                ' this call. Every other argument is a fixed literal.
                da.JALVIRIOCompany("PURGE", Session("CID"), "", "", 0, False, "", "", "", "", "", "", 0, "", 30, 1, "Eastern Standard Time", 0, True, True, "", 0, 0, False)
                lblResults.Text = "All previously Archived Data has been succesfully Purged from the SQL Server database."
            End If
        Catch ex As Exception
            ' Any exception is handed to ProcessUnhandledException along with strErr, and the
            ' Finally block then decides what is shown by looking at strErr.
            Call blC.ProcessUnhandledException(ex, strErr)
        Finally
            ' Non-empty strErr marks valUser invalid, so its message shows, and hides the results.
            ' Otherwise lblResults is shown even when the box was unchecked and nothing was
            ' purged; in that case it keeps its earlier text.
            If strErr <> "" Then
                With valUser
                    .ErrorMessage = strErr
                    .IsValid = False
                End With
                With lblResults
                    .Visible = False
                End With
            Else
                With lblResults
                    .Visible = True
                End With
            End If
        End Try
    End Sub
End Class
