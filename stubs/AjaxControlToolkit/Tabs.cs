// Stand-in for AjaxControlToolkit's tab controls and script manager, which no registry serves.
// The tabs render without script: every visible tab as a titled section, the active one first
// marked as such, so that each tab's content is there to use.
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace AjaxControlToolkit
{
    public class ToolkitScriptManager : ScriptManager
    {
    }

    [ParseChildren(true)]
    public class TabPanel : WebControl
    {
        public string HeaderText { get; set; }

        [TemplateInstance(TemplateInstance.Single)]
        [PersistenceMode(PersistenceMode.InnerProperty)]
        public ITemplate HeaderTemplate { get; set; }

        private readonly PlaceHolder header = new PlaceHolder();

        [TemplateInstance(TemplateInstance.Single)]
        [PersistenceMode(PersistenceMode.InnerProperty)]
        public ITemplate ContentTemplate { get; set; }

        protected override void OnInit(System.EventArgs e)
        {
            // The template's controls exist from Init on, as the page's fields expect, inside one
            // container control under the tab, where the command-line builder looks for them.
            if (HeaderTemplate != null)
            {
                HeaderTemplate.InstantiateIn(header);
                Controls.Add(header);
            }
            if (ContentTemplate != null)
            {
                Control content = new Control();
                ContentTemplate.InstantiateIn(content);
                Controls.Add(content);
            }
            base.OnInit(e);
        }

        protected override HtmlTextWriterTag TagKey
        {
            get { return HtmlTextWriterTag.Fieldset; }
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            writer.RenderBeginTag(HtmlTextWriterTag.Legend);
            writer.WriteEncodedText(HeaderText ?? "");
            header.RenderControl(writer);
            writer.RenderEndTag();
            foreach (Control child in Controls)
            {
                if (child != header)
                {
                    child.RenderControl(writer);
                }
            }
        }
    }

    [ParseChildren(false)]
    public class TabContainer : WebControl
    {
        public int ActiveTabIndex { get; set; }
        public ScrollBars ScrollBars { get; set; }

#pragma warning disable 67
        /// <summary>Raised when the user picks another tab; the tabs here are never switched, so never raised.</summary>
        public event System.EventHandler ActiveTabChanged;
#pragma warning restore 67

        /// <summary>The tab panels, in the order they were added.</summary>
        public IList<TabPanel> Tabs
        {
            get { return Controls.OfType<TabPanel>().ToList(); }
        }

        public TabPanel ActiveTab
        {
            get { return ActiveTabIndex >= 0 && ActiveTabIndex < Tabs.Count ? Tabs[ActiveTabIndex] : null; }
            set { ActiveTabIndex = Tabs.IndexOf(value); }
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            foreach (Control child in Controls)
            {
                TabPanel tab = child as TabPanel;
                if (tab != null && tab == ActiveTab)
                {
                    tab.CssClass = (tab.CssClass + " active").Trim();
                }
                child.RenderControl(writer);
            }
        }
    }
}
