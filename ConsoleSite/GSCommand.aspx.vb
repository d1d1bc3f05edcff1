' Gives the session, on first load only, two empty single-column "Filter" tables, one for excluded
' and one for included filters.
Imports BL
Imports System.Web.SessionState
Imports System.Web.Profile
Imports System.Web

Partial Public Class GSCommand
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipping postbacks keeps any filters already placed in these session tables from being
        ' replaced by empty ones.
        If Not IsPostBack Then

            Dim excludeDT As New DataTable
            excludeDT.Columns.Add(New DataColumn("Filter"))
            Session("ExcludeTable") = excludeDT


            Dim includeDT As New DataTable
            includeDT.Columns.Add(New DataColumn("Filter"))
            Session("IncludeTable") = includeDT


        End If

    End Sub
End Class
