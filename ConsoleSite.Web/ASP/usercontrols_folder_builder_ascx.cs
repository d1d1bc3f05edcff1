using System.Reflection;
using System.Web.UI;

namespace ASP
{
    /// <summary>
    /// The compiled form of ~/UserControls/folder-builder.ascx, which the command-line builder
    /// creates for each side of a job. Its control tree is taken from that markup, which the site
    /// compiles at run time (Mono's ParseControl can't compile server controls); the fields of
    /// Web.folder_builder are then joined to those controls and its handlers wired, as the markup's
    /// attributes name them.
    /// </summary>
    public class usercontrols_folder_builder_ascx : global::Web.folder_builder
    {
        public usercontrols_folder_builder_ascx()
        {
            AppRelativeVirtualPath = "~/UserControls/folder-builder.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            Control tree = LoadControl(AppRelativeVirtualPath);
            while (tree.Controls.Count > 0)
            {
                Controls.Add(tree.Controls[0]);
            }
            foreach (FieldInfo field in typeof(global::Web.folder_builder).GetFields(BindingFlags.Instance | BindingFlags.NonPublic))
            {
                if (typeof(Control).IsAssignableFrom(field.FieldType))
                {
                    field.SetValue(this, FindControl(field.Name));
                }
            }
            ddlFileSystem.SelectedIndexChanged += ddlFileSystem_SelectedIndexChanged;
            chkAdvanced.CheckedChanged += chkAdvanced_CheckedChanged;
            chkSecure.CheckedChanged += chkSecure_CheckedChanged;
        }
    }
}
