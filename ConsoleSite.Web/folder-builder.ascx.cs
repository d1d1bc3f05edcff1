using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Web
{
    public partial class folder_builder : UserControl
    {
        /// <summary>
        /// Empty; control state comes from the markup and postback view state.
        /// </summary>
        protected void Page_Load(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// The file systems (the values of ddlFileSystem), the URL scheme that the path follows and
        /// the option panels that apply to each; the first scheme is the plain one, the second the
        /// one that "Secure" picks.
        /// </summary>
        private static readonly Dictionary<string, string[]> fileSystems = new Dictionary<string, string[]>
        {
            { "My Computer", new[] { "file:///", "file:///", "pnlCompress pnlFATNoReveal pnlCanNotSetMod" } },
            { "GalraTro Connect", new[] { "gsc://", "gsc://", "pnlUserName pnlPassword" } },
            { "Windows Shares", new[] { "smb://", "smb://", "pnlUserName pnlPassword pnlCompress pnlCanNotSetMod" } },
            { "mediaDevices", new[] { "mtp://", "mtp://", "" } },
            { "FTP", new[] { "ftp://", "ftps://", "pnlUserName pnlPassword pnlSecure pnlUTF8 pnlWinInet pnlProxy pnlDontCheckSSL pnlActiveFTP pnlMDTM pnlMLSDFileList pnlImplicitFTPS pnlListLACommand" } },
            { "WebDAV", new[] { "http://", "https://", "pnlUserName pnlPassword pnlSecure pnlWinInet pnlProxy pnlDontCheckSSL" } },
            { "Amazon S3", new[] { "s3://", "s3://", "pnlUserName pnlPassword pnlHostBased pnlRedundancy pnlServerSideEncryption pnlAccessCtrl" } },
            { "SFTP", new[] { "sftp://", "sftp://", "pnlUserName pnlPassword Panel1" } },
            { "Google Drive", new[] { "gdrive://", "gdrive://", "pnlUserName pnlPassword pnlImportExportGoogle" } },
            { "Windows Azure", new[] { "azure://", "azure://", "pnlUserName pnlPassword pnlAccessCtrl" } },
            { "SkyDrive", new[] { "sky://", "sky://", "pnlUserName pnlPassword" } },
            { "Dropbox", new[] { "dropbox://", "dropbox://", "pnlUserName pnlPassword" } },
            { "OneDrive", new[] { "onedrive://", "onedrive://", "pnlUserName pnlPassword" } },
            { "OneDrivePro", new[] { "onedrivepro://", "onedrivepro://", "pnlUserName pnlPassword" } },
            { "office365", new[] { "office365://", "office365://", "pnlUserName pnlPassword" } },
            { "amazonCloud", new[] { "amazoncd://", "amazoncd://", "pnlUserName pnlPassword" } },
            { "WinMobile", new[] { "winmobile://", "winmobile://", "" } },
        };

        /// <summary>Shows the path's scheme and the panels of the chosen file system.</summary>
        private void ShowFileSystem()
        {
            string[] fileSystem = fileSystems[ddlFileSystem.SelectedValue];
            lblFS_label.Text = chkSecure.Checked ? fileSystem[1] : fileSystem[0];
            foreach (Control control in Controls)
            {
                Panel panel = control as Panel;
                if (panel != null && panel != pnlAdvanced)
                {
                    panel.Visible = (" " + fileSystem[2] + " ").Contains(" " + panel.ID + " ");
                }
            }
            pnlAdvanced.Visible = chkAdvanced.Checked;
        }

        protected void ddlFileSystem_SelectedIndexChanged(object sender, EventArgs e)
        {
            chkSecure.Checked = false;
            ShowFileSystem();
        }

        protected void chkAdvanced_CheckedChanged(object sender, EventArgs e)
        {
            ShowFileSystem();
        }

        protected void chkSecure_CheckedChanged(object sender, EventArgs e)
        {
            ShowFileSystem();
        }

        /// <summary>
        /// After a command line has been parsed into txtFileSystem, picks the file system its
        /// scheme names (a network share's is smb://, as GSJob.aspx's template writes it) and leaves
        /// the path after the scheme in the text box. A bare scheme (the fields table's default,
        /// file://) is the file system whose scheme begins so, with no path.
        /// </summary>
        public void updateFSFromPath()
        {
            string path = txtFileSystem.Text;
            foreach (KeyValuePair<string, string[]> fileSystem in fileSystems)
            {
                for (int i = 0; i < 2; i++)
                {
                    if (path.StartsWith(fileSystem.Value[i], StringComparison.OrdinalIgnoreCase)
                        || (path.EndsWith("://") && fileSystem.Value[i].StartsWith(path, StringComparison.OrdinalIgnoreCase)))
                    {
                        ddlFileSystem.SelectedValue = fileSystem.Key;
                        chkSecure.Checked = i == 1 && fileSystem.Value[1] != fileSystem.Value[0];
                        txtFileSystem.Text = path.Length > fileSystem.Value[i].Length ? path.Substring(fileSystem.Value[i].Length) : "";
                        ShowFileSystem();
                        return;
                    }
                }
            }
            ddlFileSystem.SelectedValue = "My Computer";
            ShowFileSystem();
        }
    }

}
