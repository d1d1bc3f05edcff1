<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.appIndex" Title="Home" %>
<asp:Content ContentPlaceHolderID="body" runat="server">
    <asp:CustomValidator ID="valAdmin" runat="server" Display="None" />
    <asp:Label ID="lblInfo" runat="server" ForeColor="Blue" />
    <asp:Label ID="lblReleaseNotes" runat="server" />
    <h2>License</h2>
    <table>
        <tr><td>Company:</td><td><asp:Label ID="lblCompany" runat="server" /><asp:Label ID="lblErrCompany" runat="server" ForeColor="Red" /></td></tr>
        <tr><td>CAL count:</td><td><asp:Label ID="lblActiveCAL" runat="server" /></td></tr>
        <tr><td>Expiration date:</td><td><asp:Label ID="lblExpirationDate" runat="server" /><asp:Label ID="lblErrExpirationDate" runat="server" ForeColor="Red" /></td></tr>
    </table>
    <asp:Button ID="btnSendLicData" runat="server" Text="Send License Data" OnClick="btnSendLicData_Click" CausesValidation="false" />
    <h2>Dashboard <asp:Button ID="btnShowDashboard" runat="server" Text="Show" OnClick="btnShowDashboard_Click" CausesValidation="false" /></h2>
    <asp:Panel ID="pnlDashboard" runat="server" Visible="false">
        <p>Disk space: <asp:DropDownList ID="ddlDriveNames" runat="server" AutoPostBack="true" OnSelectedIndexChanged="DiskSpace_SelectedIndexChanged" />
            <asp:Label ID="lblFreeSpace" runat="server" /> free of <asp:Label ID="lblTotalSpace" runat="server" />
            <asp:DropDownList ID="ddlDiskSpaceFormat" runat="server" AutoPostBack="true" OnSelectedIndexChanged="DiskSpace_SelectedIndexChanged">
                <asp:ListItem Text="MB" Value="1048576" />
                <asp:ListItem Text="GB" Value="1073741824" Selected="True" />
            </asp:DropDownList></p>
        <p><asp:Label ID="lblActiveUsers" runat="server" /> Active Users, <asp:Label ID="lblRemainingUsers" runat="server" /> remaining
            <asp:Label ID="lblErrUser" runat="server" ForeColor="Red" /></p>
        <p><asp:Label ID="lblActiveGroups" runat="server" /> Active Groups <asp:Label ID="lblErrGroup" runat="server" ForeColor="Red" /></p>
        <asp:Panel ID="pnlRF" runat="server" Visible="false">
            <p><asp:Label ID="lblActiveRFFile" runat="server" /> RoboForm Files <asp:Label ID="lblErrRFFile" runat="server" ForeColor="Red" /></p>
            <asp:Panel ID="pnlFuture" runat="server" Visible="false">
                <p><asp:Label ID="lblActiveRFJob" runat="server" /> RoboForm Jobs <asp:Label ID="lblErrRFJob" runat="server" ForeColor="Red" /></p>
                <p><asp:Label ID="lblActiveRFTemplate" runat="server" /> RoboForm Templates <asp:Label ID="lblErrRFTemplate" runat="server" ForeColor="Red" /></p>
            </asp:Panel>
        </asp:Panel>
        <asp:Panel ID="pnlGS" runat="server" Visible="false">
            <p><asp:Label ID="lblActiveGSJob" runat="server" /> GalraTro Jobs <asp:Label ID="lblErrGSJob" runat="server" ForeColor="Red" /></p>
            <p><asp:Label ID="lblRecentGSJob" runat="server" /> Jobs run <asp:Label ID="lblErrRecentGSJob" runat="server" ForeColor="Red" /></p>
            <p><asp:Label ID="lblCurrentGSJob" runat="server" /> Jobs running <asp:Label ID="lblErrCurrentGSJob" runat="server" ForeColor="Red" /></p>
            <p><asp:Label ID="lblErrMissedGSJob" runat="server" ForeColor="Red" /><asp:Label ID="lblErrCountGSJob" runat="server" ForeColor="Red" /></p>
        </asp:Panel>
        <p><sup>*</sup> See the reports for details.</p>
    </asp:Panel>
</asp:Content>
