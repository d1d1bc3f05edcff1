// Stand-in for Microsoft's ReportViewer web control, which no registry serves. It reads the
// report definition (.rdlc) only for its title (Description) and the names of its data sets, and
// lays out each data source that the page hands it as a table under the report's title.
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Xml.Linq;

namespace Microsoft.Reporting.WebForms
{
    public enum ProcessingMode
    {
        Local,
        /// <summary>
        /// Remote changes nothing here, because the viewer always draws the local report, whereas
        /// the real control then asks a report server.
        /// </summary>
        Remote
    }

    public class ReportDataSource
    {
        public ReportDataSource(string name, object value)
        {
            Name = name;
            Value = value;
        }

        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class ReportDataSourceCollection : Collection<ReportDataSource>
    {
    }

    public class LocalReport
    {
        private readonly ReportDataSourceCollection dataSources = new ReportDataSourceCollection();

        /// <summary>The .rdlc file, relative to the site's folder.</summary>
        public string ReportPath { get; set; }

        public ReportDataSourceCollection DataSources
        {
            get { return dataSources; }
        }

        internal XDocument Definition()
        {
            string file = HttpContext.Current.Server.MapPath("~/" + (ReportPath ?? "").Replace('\\', '/'));
            return File.Exists(file) ? XDocument.Load(file) : null;
        }

        /// <summary>True when the definition exists and every data set it names has a data source.</summary>
        public bool IsReadyForRendering
        {
            get
            {
                XDocument definition = Definition();
                return definition != null && definition.Descendants().Where(e => e.Name.LocalName == "DataSet")
                    .All(set => dataSources.Any(source => source.Name == (string)set.Attribute("Name")));
            }
        }

        internal bool Refreshed { get; private set; }

        public void Refresh()
        {
            Refreshed = true;
        }
    }

    public class ReportViewer : WebControl
    {
        private readonly LocalReport localReport = new LocalReport();

        public ProcessingMode ProcessingMode { get; set; }
        public bool SizeToReportContent { get; set; }

        public LocalReport LocalReport
        {
            get { return localReport; }
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            // Nothing renders until Refresh has been called, whereas the real viewer processes the
            // report by itself when the page renders.
            if (!localReport.Refreshed)
            {
                return;
            }
            XElement title = localReport.Definition().Descendants().FirstOrDefault(e => e.Name.LocalName == "Description");
            writer.RenderBeginTag(HtmlTextWriterTag.H2);
            writer.WriteEncodedText(title == null ? "" : title.Value);
            writer.RenderEndTag();
            foreach (ReportDataSource source in localReport.DataSources)
            {
                // Only DataTable values are drawn, and a source given as a DataView or a list of
                // objects is skipped, though the real control would bind it.
                DataTable table = source.Value as DataTable;
                if (table != null)
                {
                    RenderTable(writer, source.Name, table);
                }
            }
        }

        private static void RenderTable(HtmlTextWriter writer, string caption, DataTable table)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "report");
            writer.RenderBeginTag(HtmlTextWriterTag.Table);
            writer.RenderBeginTag(HtmlTextWriterTag.Caption);
            writer.WriteEncodedText(caption);
            writer.RenderEndTag();
            writer.RenderBeginTag(HtmlTextWriterTag.Tr);
            foreach (DataColumn column in table.Columns)
            {
                writer.RenderBeginTag(HtmlTextWriterTag.Th);
                writer.WriteEncodedText(column.ColumnName);
                writer.RenderEndTag();
            }
            writer.RenderEndTag();
            foreach (DataRow row in table.Rows)
            {
                writer.RenderBeginTag(HtmlTextWriterTag.Tr);
                foreach (object value in row.ItemArray)
                {
                    writer.RenderBeginTag(HtmlTextWriterTag.Td);
                    writer.WriteEncodedText(value == null ? "" : value.ToString());
                    writer.RenderEndTag();
                }
                writer.RenderEndTag();
            }
            writer.RenderEndTag();
        }
    }
}
