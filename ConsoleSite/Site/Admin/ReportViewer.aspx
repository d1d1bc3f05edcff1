<%@ Page Title="" Language="C#" AutoEventWireup="false" MasterPageFile="~/JALVIRIOConsole.master" Inherits="ReportViewer" %>

<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" runat="server">
     <style type="text/css">
        *
        {
            font-family: "Helvetica Neue", "Lucida Grande", "Segoe UI", Arial, Helvetica, Verdana, sans-serif;
        }
        h1,h2
        {
            text-align: center;
        }
        .mGrid
        {
            width: 100%;
            left:10%; 
            background-color: #fff; 
            margin: 5px 0 10px 0; 
            border: solid 1px #525252; 
            border-collapse:collapse; 
        }
        .mGrid td
        { 
            padding: 2px; 
            border: solid 1px #c1c1c1; 
            color: #717171; 
        }
        .mGrid th
        { 
            padding: 4px 2px; 
            color: #fff; 
            background: #424242 repeat-x top; 
            border-left: solid 1px #525252; 
            font-size: 0.9em; 
        }
        .mGrid tr:nth-child(2n)
        {
            background: #EEEEEE
        }
        .mGrid .alt { background: #fcfcfc  repeat-x top; }
        .mGrid .pgr { background: #424242 repeat-x top; }
        .mGrid .pgr table { margin: 5px 0; }
        .mGrid .pgr td { 
            border-width: 0; 
            padding: 0 6px; 
            border-left: solid 1px #666; 
            font-weight: bold; 
            color: #fff; 
            line-height: 12px; 
        }   
        .mGrid .pgr a { color: #666; text-decoration: none; }
        .mGrid .pgr a:hover { color: #000; text-decoration: none; }
     </style>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="server">
    <div style="">
        <h1><asp:Literal ID="lblReportTitle" runat="server"></asp:Literal></h1>
        <h2><asp:Literal ID="lblReportSubTitle" runat="server"></asp:Literal></h2>
            <asp:GridView ID="gwTable" ShowHeaderWhenEmpty="true" AutoGenerateColumns="false" GridLines="None" CssClass="mGrid"
            AlternatingRowStyle-CssClass="alt"
           runat="server">
            <HeaderStyle CssClass="GridHeader" />
            <AlternatingRowStyle CssClass="GridAtlItem" />
        </asp:GridView>
     </div>
</asp:Content>
