<%@ Page Title="Template Builder" Language="C#" MasterPageFile="~/JALVIRIOConsole.master" AutoEventWireup="false" Inherits="Admin_TemplateBuilder" %>
<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" runat="server" />
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="server">
    <h2>Template Builder</h2>
    <asp:CustomValidator ID="valUser" runat="server" Display="Dynamic" />
    <asp:Label ID="lblInfo" runat="server" ForeColor="Blue" />
    <asp:Panel ID="pnlCriteria" runat="server">
        User: <asp:DropDownList ID="ddlUser" runat="server" />
        Passcard: <asp:DropDownList ID="ddlPasscard" runat="server" />
        <asp:Button ID="btnSearch" runat="server" Text="Search" />
    </asp:Panel>
    <asp:Panel ID="pnlList" runat="server" Visible="false">
        <asp:GridView ID="grdList" runat="server" AllowPaging="true" AllowSorting="true" ShowFooter="true"
            AutoGenerateSelectButton="true" OnRowDataBound="grdList_RowDataBound" />
        Rows per page:
        <asp:DropDownList ID="ddlPageSize" runat="server" AutoPostBack="true">
            <asp:ListItem>10</asp:ListItem><asp:ListItem>25</asp:ListItem><asp:ListItem>50</asp:ListItem>
        </asp:DropDownList>
        <asp:Label ID="lblCount" runat="server" />
        <asp:Button ID="btnCancelSearch" runat="server" Text="Cancel" />
        <asp:Button ID="btnNew" runat="server" Text="New" />
    </asp:Panel>
    <asp:Panel ID="pnlDetail" runat="server" Visible="false">
        User ID: <asp:TextBox ID="UID" runat="server" ReadOnly="true" />
        Passcard ID: <asp:TextBox ID="PID" runat="server" ReadOnly="true" />
        Field Name: <asp:TextBox ID="FieldName" runat="server" />
        Field Value: <asp:TextBox ID="FieldValue" runat="server" />
        <asp:Button ID="btnSave" runat="server" Text="Save" />
        <asp:Button ID="btnCancel" runat="server" Text="Cancel" />
    </asp:Panel>
</asp:Content>
