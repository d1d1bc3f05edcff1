' Lets a user open user or file history reports: session flags decide whether the RF and GS
' sections show, each history button reveals a panel and fills a dropdown for the session's CID,
' and picking an entry redirects to ReportViewer with that report's name, ID and display text.
Imports System.Data.SqlClient
Partial Public Class Admin_Report
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState
    Dim bl As New BL.JALVIRIOConsoleBL
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The sections stay at their markup visibility unless the flag is True.
        If Session("RFConsole") = True Then
            RF.Visible = True
        End If
        If Session("GSConsole") = True Then
            GS.Visible = True
        End If

    End Sub
    Protected Sub usrHist_Click(sender As Object, e As EventArgs) Handles usrHist.Click
        pnlSelectUser.Visible = True
        bl.loadChildObject(Session("CID"), ddlUser, "User_List", 0, "")
        ' The placeholder is inserted after loading so it lands at index 0, with value 0.
        ddlUser.Items.Insert(0, New ListItem("- Please Select A User -", 0))
    End Sub
    Protected Sub ddlUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlUser.SelectedIndexChanged
        Dim UID As Integer = ddlUser.SelectedItem.Value
        Dim UserName As String = ddlUser.SelectedItem.Text
        ' Choosing the placeholder would send UID=0, and the name is URL-encoded so spaces or
        ' ampersands can't split the query string.
        Response.Redirect(ResolveUrl("ReportViewer.aspx?rptName=UserHistory&UID=" & UID.ToString & "&UserName=" & Server.UrlEncode(UserName) & "&.aspx"))
    End Sub

    Protected Sub fileHist_Click(sender As Object, e As EventArgs) Handles fileHist.Click
        pnlSelectFile.Visible = True

        bl.loadChildObject(Session("CID"), ddlFile, "RFFile_List", 0, "")
        ddlFile.Items.Insert(0, New ListItem("- Please Select A File - ", 0))

    End Sub
    Protected Sub ddlFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlFile.SelectedIndexChanged
        Dim intFileID As Integer = ddlFile.SelectedItem.Value
        Dim strFileName As String = ddlFile.SelectedItem.Text
        ' Mirrors the user path, but passes FID and FileName instead.
        Response.Redirect(ResolveUrl("ReportViewer.aspx?rptName=FileHistory&FID=" & intFileID.ToString & "&FileName=" & Server.UrlEncode(strFileName) & "&.aspx"))
    End Sub
End Class
