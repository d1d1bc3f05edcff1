<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="folder-builder.ascx.cs" Inherits="Web.folder_builder" %>

<table class="tableGeneral">
    <tr>
        <td width="35%">
            <asp:Label ID="lblFileSystemSelect" runat="server" Text="Please Select File System:" CssClass="text_inline"></asp:Label>
        </td>
        <td>
        <td colpan ="2">
            <div class="fsDrop">
                <asp:DropDownList ID="ddlFileSystem" runat="server" Height="26px" Width="100%" BackColor="White" AutoPostBack="True" OnSelectedIndexChanged="ddlFileSystem_SelectedIndexChanged">
                    <asp:ListItem Text="My Computer" Value="My Computer" Selected="True"></asp:ListItem>
                    <asp:ListItem Text="GalraTro Connect" Value="GalraTro Connect"></asp:ListItem>
                    <asp:ListItem Text="Windows Shares" Value="Windows Shares"></asp:ListItem>
                    <asp:ListItem Text="Media Devices(MTP)" Value="mediaDevices"></asp:ListItem>
                    <asp:ListItem Text="FTP" Value="FTP"></asp:ListItem>
                    <asp:ListItem Text="WebDAV" Value="WebDAV"></asp:ListItem>
                    <asp:ListItem Text="Amazon S3" Value="Amazon S3"></asp:ListItem>
                    <asp:ListItem Text="SFTP" Value="SFTP"></asp:ListItem>
                    <asp:ListItem Text="Google Drive" Value="Google Drive"></asp:ListItem>
                    <asp:ListItem Text="Windows Azure" Value="Windows Azure"></asp:ListItem>
                    <asp:ListItem Text="SkyDrive" Value="SkyDrive"></asp:ListItem>
                    <asp:ListItem Text="Dropbox" Value="Dropbox"></asp:ListItem>
                    <asp:ListItem Text="One Drive" Value="OneDrive"></asp:ListItem>
                    <asp:ListItem Text="One Drive Pro" Value="OneDrivePro"></asp:ListItem>
                    <asp:ListItem Text="Office365" Value="office365"></asp:ListItem>
                    <asp:ListItem Text="Amazon Cloud Drive" Value="amazonCloud"></asp:ListItem>
                    <asp:ListItem Text="Windows Mobile" Value="WinMobile"></asp:ListItem>
                </asp:DropDownList>
            </div>
        </td>
    </tr>
    <tr>
        <td align="right" >
            <asp:CheckBox ID="chkAdvanced" runat="server" ToolTip="Show/Hide Advanced Options" Text="Show Advanced Options" AutoPostBack="True" OnCheckedChanged="chkAdvanced_CheckedChanged" /><br />
        </td>
    </tr>
    <tr>
        <td width="35%">
            <asp:Label ID="lblFileSystem" runat="server" Text="Please Enter Path:" CssClass="text_inline"></asp:Label>
        </td>
        <td class ="fs_label">
            <asp:Label ID="lblFS_label" runat="server" Text="file:///"></asp:Label>
        </td>
        <td>
            <asp:TextBox ID="txtFileSystem" runat="server" Height="19px" Width="99%"></asp:TextBox><br />
        </td>
    </tr>
</table>
<hr/>


<asp:Panel ID="pnlUserName" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                User Credentials:
            </td>
            <td>
                <a class="scripts_title" target="_blank" href="http://www.galratro.com/support/manual#scripts_tab"> Click for more info</a>
            </td>
        </tr>
        <tr>
            <td width="35%">
                <asp:Label ID="Label1" runat="server" Text="User Name:" CssClass="text_inline"></asp:Label>
            </td>
            <td>
                <asp:TextBox ID="txtUserName" runat="server"></asp:TextBox><br />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlPassword" runat="server">
    <table class="tableGeneral">
        <tr>
            <td width="35%">
                <asp:Label ID="Label2" runat="server" CssClass="text_inline" Text="Password:"></asp:Label>
            </td>
            <td>
                <asp:TextBox ID="txtPassword" runat="server" TextMode="Password"></asp:TextBox><br />
            </td>
        </tr>
    </table>
    <hr/>
</asp:Panel>


<asp:Panel ID="pnlSecure" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkSecure" runat="server" Text="Secure Mode (encrypted)" CssClass="text_inline" AutoPostBack="True" OnCheckedChanged="chkSecure_CheckedChanged" /><br />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlUTF8" runat="server">
   <table class="tableGeneral">
        <tr>
            <td>
                 <asp:CheckBox ID="chkUTF8" runat="server" Text="UTF-8 file names (off: ANSI encoding)" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlAdvanced" runat="server">
   <table class="tableGeneral">
        <tr>
            <td>
                 <asp:Label runat="server" Text="Advanced Settings for File System:" CssClass="text_inline"></asp:Label>
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlCompress" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkCompressNTFS" runat="server" Text="Compress in NTFS" CssClass="text_inline" />
            </td>
            <td>
                <asp:CheckBox ID="chkUncompressNTFS" runat="server" Text="Uncompress in NTFS" CssClass="text_inline" /><br />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlFATNoReveal" runat="server">
   <table class="tableGeneral">
        <tr>
            <td>
                 <asp:CheckBox ID="chkFATNoReveal" runat="server" Text="FAT file system that does not reveal itself" CssClass="text_inline" /><br />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlCanNotSetMod" runat="server">
   <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkCanNotSetMod" runat="server" Text="File system cannot copy/set file mod time" CssClass="text_inline" /><br />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlWinInet" runat="server">
   <table class="tableGeneral">
        <tr>
            <td>
                 <asp:CheckBox ID="chkWinInet" runat="server" Text="WinInet-based (complex proxies, auth)" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlProxy" runat="server">
    <table class="tableGeneral">
      <tr>
        <td>
            <asp:CheckBox ID="chkProxy" runat="server" Text="Connect via Proxy if one is set" CssClass="text_inline" />
        </td>
      </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlDontCheckSSL" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkDontCheckSSL" runat="server" Text="Do not check SSL server certificates" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlActiveFTP" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkActiveFTP" runat="server" Text="Active FTP Mode (off: Passive mode)" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlMDTM" runat="server">
    <table class="tableGeneral">
      <tr>
        <td>
          <asp:CheckBox ID="chkMDTM" runat="server" Text="Use MDTM to get exact file mod time (slow)" CssClass="text_inline" />
        </td>
      </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlMLSDFileList" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkMLSDFileList" runat="server" Text="Use MLSD/MLST commands to get file lists" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlImplicitFTPS" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkImplicitFTPS" runat="server" Text="Implicit FTPS (off: Explicit)" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlListLACommand" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkListLACommand" runat="server" Text="Use LIST -la command" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlHostBased" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkHostBased" runat="server" Text="Host-based addressing for Buckets" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlRedundancy" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkRedundancy" runat="server" Text="Reduced Redundancy Storage" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlServerSideEncryption" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkServerEncryption" runat="server" Text="Server Side Encryption" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>

<asp:Panel ID="pnlImportExportGoogle" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:CheckBox ID="chkImpExpGoogle" runat="server" Text="Import/Export Google Native Files" CssClass="text_inline" />
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="pnlAccessCtrl" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:TextBox ID="txtAccessPolicy" runat="server" Text="" Font-Size="XSmall" CssClass="text_inline"></asp:TextBox>
            </td>
        </tr>
    </table>
</asp:Panel>
<asp:Panel ID="Panel1" runat="server">
    <table class="tableGeneral">
        <tr>
            <td>
                <asp:TextBox ID="txtCertificate" runat="server" Text="Certificate" CssClass="text_inline" Enabled="False"></asp:TextBox>
            </td>
        </tr>
    </table>
</asp:Panel>
