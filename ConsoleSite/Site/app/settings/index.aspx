<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.settings" Title="Settings" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="ajax" %>
<asp:Content ContentPlaceHolderID="body" runat="server">
    <asp:ScriptManager ID="smMain" runat="server" />
    <asp:CustomValidator ID="valAdmin" runat="server" Display="None" />
    <asp:Label ID="lblInfo" runat="server" ForeColor="Blue" />
    <ajax:TabContainer ID="tabContainer" runat="server">
        <ajax:TabPanel ID="tabGeneral" runat="server" HeaderText="General"><ContentTemplate>
            <asp:Panel ID="pnlPassword" runat="server" Visible="false">
                <asp:Label ID="lblFilePassword" runat="server" /> <asp:TextBox ID="txtRFFileName" runat="server" />
                <asp:TextBox ID="passwordField" runat="server" TextMode="Password" />
                <asp:Button ID="btnConfirmPass" runat="server" Text="Confirm" /> <asp:Button ID="btnCancelPass" runat="server" Text="Cancel" />
            </asp:Panel>
            <table>
                <tr><td>Company ID:</td><td><asp:TextBox ID="CID" runat="server" ReadOnly="true" /></td></tr>
                <tr><td>Company name:</td><td><asp:TextBox ID="CompanyName" runat="server" Width="300px" /></td></tr>
                <tr><td>Domain name:</td><td><asp:TextBox ID="DomainName" runat="server" /> <asp:Label ID="lblDomainValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqDomainName" runat="server" ControlToValidate="DomainName" ErrorMessage="Enter the domain name.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Time zone:</td><td><asp:DropDownList ID="ddlTimeZone" runat="server" AutoPostBack="true" OnSelectedIndexChanged="ddlTimeZone_SelectedIndexChanged" />
                    <asp:Label ID="lblServerTime" runat="server" /> <asp:Label ID="lblMyTime" runat="server" /></td></tr>
                <tr><td>Distribution archive days:</td><td><asp:TextBox ID="DistArchive" runat="server" />
                    <asp:RequiredFieldValidator ID="reqDistArchive" runat="server" ControlToValidate="DistArchive" ErrorMessage="Enter the distribution archive days.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Authentication type:</td><td><asp:DropDownList ID="ddlAuthType" runat="server" /></td></tr>
            </table>
        </ContentTemplate></ajax:TabPanel>
        <ajax:TabPanel ID="tabRoboForm" runat="server" HeaderText="RoboForm"><ContentTemplate>
            <table>
                <tr><td>Allow unencrypted files:</td><td><asp:DropDownList ID="ddlRFAllowNoEnc" runat="server" /></td></tr>
                <tr><td>Key folder (pub.rfk):</td><td><asp:TextBox ID="RFMPRPath" runat="server" /> <asp:FileUpload ID="UploadPUB" runat="server" /> <asp:Label ID="lblRFMPRPathValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqMPRPath" runat="server" ControlToValidate="RFMPRPath" ErrorMessage="Enter the key folder.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Private key folder (pvt.rfk):</td><td><asp:TextBox ID="RFPVTPath" runat="server" /> <asp:FileUpload ID="UploadPVT" runat="server" /> <asp:Label ID="lblRFPVTPathValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqPVTPath" runat="server" ControlToValidate="RFPVTPath" ErrorMessage="Enter the private key folder.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Private key password:</td><td><asp:TextBox ID="RFPVTPass" runat="server" TextMode="Password" /> <asp:Label ID="lblRFPVTPassValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqPVTPass" runat="server" ControlToValidate="RFPVTPass" ErrorMessage="Enter the private key password.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Server file folder:</td><td><asp:TextBox ID="RFServerFilePath" runat="server" /> <asp:Label ID="lblRFServerFilePathValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqServerFilePath" runat="server" ControlToValidate="RFServerFilePath" ErrorMessage="Enter the server file folder.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Server master password:</td><td><asp:TextBox ID="RFServerMP" runat="server" TextMode="Password" /> <asp:Label ID="lblRFServerMPValid" runat="server" />
                    <asp:RequiredFieldValidator ID="reqServerMP" runat="server" ControlToValidate="RFServerMP" ErrorMessage="Enter the server master password.">*</asp:RequiredFieldValidator></td></tr>
                <tr><td>Overwrite files:</td><td><asp:CheckBox ID="OverwriteFiles" runat="server" /></td></tr>
            </table>
        </ContentTemplate></ajax:TabPanel>
        <ajax:TabPanel ID="tabGalraTro" runat="server" HeaderText="GalraTro"><ContentTemplate>
            <asp:CheckBox ID="chkCheckDeviceName" runat="server" Text="Check the device name" /><br />
            <asp:CheckBox ID="chkSendEmail" runat="server" Text="Send e-mail" />
        </ContentTemplate></ajax:TabPanel>
        <ajax:TabPanel ID="tabFileCollaboration" runat="server" HeaderText="File Collaboration"><ContentTemplate>
            <table>
                <tr><td>Command:</td><td><asp:TextBox ID="txtFCCommand" runat="server" Width="300px" /></td></tr>
                <tr><td>Retries:</td><td><asp:TextBox ID="txtNumRetry" runat="server" /></td></tr>
                <tr><td>Backups kept:</td><td><asp:TextBox ID="txtBackupCount" runat="server" /></td></tr>
            </table>
        </ContentTemplate></ajax:TabPanel>
        <ajax:TabPanel ID="tabTestSettings" runat="server" HeaderText="Test Settings"><ContentTemplate>
            <table>
                <tr><td>Directory connection:</td><td><asp:TextBox ID="txtConnectionString" runat="server" ReadOnly="true" Width="300px" /></td></tr>
                <tr><td>User name:</td><td><asp:TextBox ID="txtConnectionUserName" runat="server" /></td></tr>
                <tr><td>Password:</td><td><asp:TextBox ID="txtConnectionPassword" runat="server" TextMode="Password" /></td></tr>
                <tr><td></td><td><asp:Button ID="btnTestAD" runat="server" Text="Test Login" OnClick="btnTestAD_Click" CausesValidation="false" /> <asp:Label ID="lblTestAD" runat="server" /></td></tr>
                <tr><td>Mail server:</td><td><asp:TextBox ID="txtSMTPHost" runat="server" ReadOnly="true" /></td></tr>
                <tr><td>Send to:</td><td><asp:TextBox ID="txtEmail" runat="server" /></td></tr>
                <tr><td></td><td><asp:Button ID="btnSendEmail" runat="server" Text="Send Test E-mail" OnClick="btnSendEmail_Click" CausesValidation="false" /> <asp:Label ID="lblSendEmail" runat="server" /></td></tr>
            </table>
        </ContentTemplate></ajax:TabPanel>
    </ajax:TabContainer>
    <asp:Button ID="btnValidate" runat="server" Text="Validate" OnClick="btnValidate_Click" />
    <asp:Button ID="btnSave" runat="server" Text="Save" OnClick="btnSave_Click" />
    <asp:Button ID="btnCancel" runat="server" Text="Cancel" OnClick="btnCancel_Click" CausesValidation="false" />
</asp:Content>
