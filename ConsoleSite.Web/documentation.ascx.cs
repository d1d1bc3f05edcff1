/*
 * Code-behind for the documentation user control. On first load it decides which product
 * documentation panels are visible and whether the release notes open by themselves, and a link
 * button toggles the notes afterwards. Panel visibility depends on whether the request path sits
 * in a SUPPORT folder or on the RFConsole and GSConsole session flags. Release notes come from
 * ReadMe.txt and are read again each time they are shown. Errors from either handler are gathered
 * in strErr and shown through valAdmin.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;

namespace Web
{
    public partial class documentation : System.Web.UI.UserControl
    {
        private BL.JALVIRIOConsoleBL bl = new BL.JALVIRIOConsoleBL();
        private BL.JALVIRIOCommon blC = new BL.JALVIRIOCommon();
        /// <summary>
        /// Holds error text for this request; a non-empty value at the end of a handler is shown
        /// through valAdmin.
        /// </summary>
        string strErr = "";

        protected void Page_Load(object sender, EventArgs e)
        {
            FileInfo directoryPath = null;
            string directoryName = null;            
            DateTime lastWriteTime = new DateTime();

            try
            {
                if (!IsPostBack)
                {
                    // The caption must be set first, because ShowHideReleaseNotes chooses its
                    // action by matching this exact text.
                    this.btnReleaseNotes.Text = "View Latest Release Notes";

                    // The URL path is treated as a file path only to read its parent folder name;
                    // for example, /support/index.aspx gives support.
                    directoryPath = new FileInfo(HttpContext.Current.Request.Url.AbsolutePath);
                    directoryName = directoryPath.Directory.Name;

                    // In a folder named SUPPORT, in any case, every documentation panel shows and
                    // the notes do not open by themselves; elsewhere each product's panels follow
                    // its session flag.
                    if (directoryName.ToUpper() == "SUPPORT")
                    {
                        this.pnlRFConsoleDoc.Visible = true;
                        this.pnlRFLink.Visible = true;
                        this.pnlRFDoc.Visible = true;

                        this.pnlGSConsoleDoc.Visible = true;
                        this.pnlGSLink.Visible = true;
                        this.pnlGSDoc.Visible = true;
                    }
                    else
                    {
                        this.pnlRFConsoleDoc.Visible = Convert.ToBoolean(Session["RFConsole"]);
                        this.pnlRFLink.Visible = Convert.ToBoolean(Session["RFConsole"]);
                        this.pnlRFDoc.Visible = Convert.ToBoolean(Session["RFConsole"]);

                        this.pnlGSConsoleDoc.Visible = Convert.ToBoolean(Session["GSConsole"]);
                        this.pnlGSLink.Visible = Convert.ToBoolean(Session["GSConsole"]);
                        this.pnlGSDoc.Visible = Convert.ToBoolean(Session["GSConsole"]);

                        // Two GetParent calls on a base directory ending in a separator step up
                        // one level: a base of C:\site\web\ gives C:\site\ReadMe.txt.
                        lastWriteTime = File.GetLastWriteTimeUtc(Directory.GetParent(Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString() + @"\ReadMe.txt");
                        // The notes open by themselves for seven days after ReadMe.txt was last
                        // written; a missing file reports a very old time, so they stay closed.
                        if (lastWriteTime.AddDays(7) >= DateTime.Now)
                        {
                            this.ShowHideReleaseNotes();
                        } 
                    }
                }
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (!string.IsNullOrEmpty(this.strErr))
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }
        }

        /// <summary>
        /// The button caption doubles as the toggle state, and a caption matching neither case
        /// changes nothing. The file is read again on every show, so edits appear without a
        /// restart.
        /// </summary>
        private void ShowHideReleaseNotes()
        {
            switch (this.btnReleaseNotes.Text)
            {
                case ("View Latest Release Notes"):
                    this.btnReleaseNotes.Text = "Hide Release Notes";
                    this.txtReleaseNotes.Visible = true;

                    this.txtReleaseNotes.Text = File.ReadAllText(Directory.GetParent(Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString() + @"\ReadMe.txt");
                    break;
                case ("Hide Release Notes"):
                    this.btnReleaseNotes.Text = "View Latest Release Notes";
                    this.txtReleaseNotes.Visible = false;
                    break;
            }
        }

        /// <summary>
        /// Toggles the notes on each click, relying on the caption that view state carries across
        /// postbacks.
        /// </summary>
        protected void btnReleaseNotes_Click(object sender, EventArgs e)
        {
            try
            {
                this.ShowHideReleaseNotes();
            }
            catch (Exception ex)
            {
                blC.ProcessUnhandledException(ex, ref this.strErr);
            }
            finally
            {
                if (!string.IsNullOrEmpty(this.strErr))
                {
                    this.valAdmin.ErrorMessage = this.strErr;
                    this.valAdmin.IsValid = false;
                }
            }
        }

    }
}
