// Stand-in for ADSI's view of IIS's metabase (System.DirectoryServices), which Mono's classes can't
// reach: the entries and members the installer calls, over the store of ServerManager.cs, so that the
// sites that Microsoft.Web.Administration writes are the ones that ADSI sees. IIS://host/W3SVC is the
// web service, whose children are its sites; IIS://host/W3SVC/<id> is a site (IIsWebServer), with its
// ServerComment (name), AppPoolId (its root application's pool) and ServerCommand (1 starts it, 2
// stops it). The members Class, ServerComment, AppPoolId and SetInfo and the enumeration of the
// children are ADSI's own object, as Visual Basic's GetObject gives it (GetObject.vb) and late
// binding reads it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Microsoft.Web.Administration;

namespace System.DirectoryServices
{
    public class PropertyValueCollection
    {
        readonly List<object> values = new List<object>();

        public object this[int index]
        {
            get { return index < values.Count ? values[index] : null; }
            set { if (index == values.Count) values.Add(value); else values[index] = value; }
        }
    }

    public class PropertyCollection
    {
        readonly Dictionary<string, PropertyValueCollection> properties = new Dictionary<string, PropertyValueCollection>(StringComparer.OrdinalIgnoreCase);

        public PropertyValueCollection this[string propertyName]
        {
            get
            {
                if (!properties.ContainsKey(propertyName)) properties[propertyName] = new PropertyValueCollection();
                return properties[propertyName];
            }
        }
    }

    public class DirectoryEntry : IEnumerable, IDisposable
    {
        readonly string[] segments;

        public PropertyCollection Properties { get; } = new PropertyCollection();

        public DirectoryEntry()
        {
        }

        public DirectoryEntry(string path)
        {
            segments = path.Substring("IIS://".Length).Split('/');
            if (segments.Length == 3)
            {
                Site site = Site(new ServerManager());
                Properties["ServerComment"][0] = site.Name;
                Properties["AppPoolId"][0] = site.Applications[0].ApplicationPoolName;
            }
        }

        public string Name
        {
            get { return segments[segments.Length - 1]; }
        }

        public string SchemaClassName
        {
            get { return segments.Length == 3 ? "IIsWebServer" : "IIsWebService"; }
        }

        public IEnumerable<DirectoryEntry> Children
        {
            get { return new ServerManager().Sites.Select(s => new DirectoryEntry("IIS://" + string.Join("/", segments) + "/" + s.Id)).ToList(); }
        }

        Site Site(ServerManager manager)
        {
            Site site = manager.Sites.FirstOrDefault(s => s.Id.ToString() == segments[2]);
            if (site == null) throw new InvalidOperationException("The system cannot find the path specified: IIS://" + string.Join("/", segments));
            return site;
        }

        /// <summary>Writes the site's pool, and starts or stops it as ServerCommand says.</summary>
        public void CommitChanges()
        {
            ServerManager manager = new ServerManager();
            Site site = Site(manager);
            site.Applications[0].ApplicationPoolName = (string)Properties["AppPoolId"][0];
            if (Properties["ServerCommand"][0] != null) site.State = (int)Properties["ServerCommand"][0] == 1 ? "Started" : "Stopped";
            manager.CommitChanges();
        }

        public string Class
        {
            get { return SchemaClassName; }
        }

        public object ServerComment
        {
            get { return Properties["ServerComment"][0]; }
        }

        public object AppPoolId
        {
            get { return Properties["AppPoolId"][0]; }
            set { Properties["AppPoolId"][0] = value; }
        }

        public void SetInfo()
        {
            CommitChanges();
        }

        public IEnumerator GetEnumerator()
        {
            return Children.GetEnumerator();
        }

        /// <summary>An entry holds no handle here: the store is read and written as each member runs.</summary>
        public void Dispose()
        {
        }
    }
}
