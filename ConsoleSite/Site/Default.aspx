<%@ Page Language="C#" MasterPageFile="~/Default.master" AutoEventWireup="false" Inherits="DefaultNew" Title="" %>

<asp:Content ID="Content3" ContentPlaceHolderID="cphHead" runat="server">

</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="server">
        <div class="header">
            <div class="title">
                <h1>Welcome to the Valrabex Management Console</h1>
                <asp:Label ID="lblHostedHeader" runat="server" Text="Client Installed Version:"></asp:Label>
            </div>
        </div>
        <div class="main">
            <asp:Label ID="lblInfo" runat="server" Text="" ForeColor="Blue"></asp:Label>
            <div align="center">
                <table style="width: 500px;">
                    <asp:Panel ID="pnlCompany" runat="server" Visible="false">
                        <tr>
                            <td align="right">
                                Company: 
                            </td>
                            <td align="left">
                                <asp:DropDownList ID="ddlCompany" runat="server" Visible="false"></asp:DropDownList><asp:TextBox ID="CompanyName" runat="server" Visible="false"></asp:TextBox>
                            </td>
                        </tr>
                    </asp:Panel>
                    <tr>
                        <td align="right">
                            Email: 
                        </td>
                        <td align="left">
                            <asp:TextBox ID="Email" runat="server" Width="300px"></asp:TextBox>
                            <asp:CustomValidator ID="valLogin" runat="server" ErrorMessage="There has been an unexpected error with the Valrabex Management Console.">*</asp:CustomValidator>
                        </td>
                    </tr>
                    <tr>
                        <td align="right">
                            Password: 
                        </td>
                        <td align="left">
                            <asp:TextBox ID="Password" runat="server" TextMode="Password"></asp:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td colspan="2" align="center">
                            <asp:Button ID="btnLogin" CssClass="details_button" Text="LogIn" runat="server" />
                            <br />
                            <asp:Button ID="btnSendLicData" CssClass="details_button" Text="License File Creation"
                                runat="server" />
                            <asp:Button ID="btnCreateLicFile" CssClass="details_button" Text="Login w/ License File Update" Visible="False"
                                runat="server" />
                            <br /><br />
                        </td>
                    </tr>
                </table>
            </div>
        </div>
</asp:Content>
