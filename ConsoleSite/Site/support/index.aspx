<%@ Page Language="C#" MasterPageFile="~/Console.Master" Inherits="Web.support" Title="Support" %>
<%@ Register Src="~/UserControls/documentation.ascx" TagPrefix="uc" TagName="documentation" %>
<asp:Content ContentPlaceHolderID="body" runat="server">
    <h1>Support</h1>
    <uc:documentation ID="documentation" runat="server" />
</asp:Content>
