<%@ Page Language="C#" MasterPageFile="~/CorpWeb.Master" Inherits="Web.login" Title="Log in" %>
<asp:Content ContentPlaceHolderID="body" runat="server">
    <h1>Log in to the Valrabex Management Console</h1>
    <asp:CustomValidator ID="valLogin" runat="server" Display="None" />
    <asp:Label ID="lblInfo" runat="server" ForeColor="Blue" />
    <table>
        <tr><td>Email or user name:</td><td><asp:TextBox ID="Email" runat="server" Width="250px" /></td></tr>
        <tr><td>Password:</td><td><asp:TextBox ID="Password" runat="server" TextMode="Password" Width="250px" /></td></tr>
        <tr><td></td><td><asp:Button ID="btnLogin" runat="server" Text="Log in" OnClick="btnLogin_Click" />
            <asp:Button ID="btnSendLicData" runat="server" Text="Send License Data" OnClick="btnSendLicData_Click" CausesValidation="false" /></td></tr>
    </table>
</asp:Content>
