// Stand-in for IIS's Microsoft.Web.Administration (IIS is a host that Linux lacks): the members the
// installer calls, over a plain XML file of sites and application pools. The file is
// iis-sites.xml in the folder that the setting (environment variable) WEBADMIN_STORE names, else in
// the current folder.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace Microsoft.Web.Administration
{
    public enum ManagedPipelineMode { Integrated, Classic }

    public enum ProcessModelIdentityType { LocalSystem, LocalService, NetworkService, SpecificUser, ApplicationPoolIdentity }

    public class ApplicationPoolProcessModel
    {
        public ProcessModelIdentityType IdentityType { get; set; }
        public TimeSpan IdleTimeout { get; set; }
    }

    public class ApplicationPool
    {
        public string Name { get; internal set; }
        public bool AutoStart { get; set; }
        public bool Enable32BitAppOnWin64 { get; set; }
        public ManagedPipelineMode ManagedPipelineMode { get; set; }
        public string ManagedRuntimeVersion { get; set; }
        public ApplicationPoolProcessModel ProcessModel { get; } = new ApplicationPoolProcessModel();

        internal bool Deleted;
        /// <summary>Started or Stopped: what the WMI stand-in (Management.cs) starts and stops.</summary>
        internal string State = "Started";

        /// <summary>Marks the pool; CommitChanges leaves it out of the store.</summary>
        public void Delete()
        {
            Deleted = true;
        }
    }

    public class Application
    {
        public string Path { get; set; }
        public string ApplicationPoolName { get; set; }
    }

    public class Site
    {
        public long Id { get; internal set; }
        public string Name { get; internal set; }
        public string PhysicalPath { get; internal set; }
        public int Port { get; internal set; }
        public bool ServerAutoStart { get; set; }
        public List<Application> Applications { get; } = new List<Application>();

        internal bool Deleted;
        /// <summary>Started or Stopped: what the ADSI stand-in (DirectoryEntry.cs) starts and stops.</summary>
        internal string State = "Started";

        /// <summary>Marks the site, so that a caller may delete while it walks the sites; CommitChanges leaves it out of the store.</summary>
        public void Delete()
        {
            Deleted = true;
        }
    }

    public class ApplicationPoolCollection : List<ApplicationPool>
    {

        /// <summary>The pool of that name, or null.</summary>
        public ApplicationPool this[string name]
        {
            get { return this.FirstOrDefault(p => !p.Deleted && string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase)); }
        }

        public ApplicationPool Add(string name)
        {
            ApplicationPool pool = new ApplicationPool { Name = name, ManagedRuntimeVersion = "v4.0" };
            Add(pool);
            return pool;
        }
    }

    public class SiteCollection : List<Site>
    {

        /// <summary>A site over the folder, with its root application in the default pool (DefaultAppPool).</summary>
        public Site Add(string name, string physicalPath, int port)
        {
            Site site = new Site { Id = this.Select(s => s.Id).DefaultIfEmpty().Max() + 1, Name = name, PhysicalPath = physicalPath, Port = port };
            site.Applications.Add(new Application { Path = "/", ApplicationPoolName = "DefaultAppPool" });
            Add(site);
            return site;
        }
    }

    public class ServerManager : IDisposable
    {
        public ApplicationPoolCollection ApplicationPools { get; }
        public SiteCollection Sites { get; }

        public static string StorePath
        {
            get { return Path.Combine(Environment.GetEnvironmentVariable("WEBADMIN_STORE") ?? ".", "iis-sites.xml"); }
        }

        public ServerManager()
        {
            ApplicationPools = new ApplicationPoolCollection();
            Sites = new SiteCollection();
            if (!File.Exists(StorePath)) return;
            XElement root = XElement.Load(StorePath);
            foreach (XElement p in root.Elements("applicationPool"))
            {
                ApplicationPool pool = ApplicationPools.Add((string)p.Attribute("name"));
                pool.AutoStart = (bool)p.Attribute("autoStart");
                pool.Enable32BitAppOnWin64 = (bool)p.Attribute("enable32Bit");
                pool.ManagedPipelineMode = (ManagedPipelineMode)Enum.Parse(typeof(ManagedPipelineMode), (string)p.Attribute("pipeline"));
                pool.ManagedRuntimeVersion = (string)p.Attribute("runtime");
                pool.ProcessModel.IdentityType = (ProcessModelIdentityType)Enum.Parse(typeof(ProcessModelIdentityType), (string)p.Attribute("identity"));
                pool.ProcessModel.IdleTimeout = (TimeSpan)p.Attribute("idleTimeout");
                pool.State = (string)p.Attribute("state");
            }
            foreach (XElement s in root.Elements("site"))
            {
                Site site = new Site { Id = (long)s.Attribute("id"), State = (string)s.Attribute("state"), Name = (string)s.Attribute("name"), PhysicalPath = (string)s.Attribute("physicalPath"),
                    Port = (int)s.Attribute("port"), ServerAutoStart = (bool)s.Attribute("serverAutoStart") };
                site.Applications.AddRange(s.Elements("application").Select(a => new Application { Path = (string)a.Attribute("path"), ApplicationPoolName = (string)a.Attribute("applicationPool") }));
                Sites.Add(site);
            }
        }

        /// <summary>Writes the sites and pools back to the store.</summary>
        public void CommitChanges()
        {
            new XElement("iis",
                ApplicationPools.Where(p => !p.Deleted).Select(p => new XElement("applicationPool", new XAttribute("name", p.Name), new XAttribute("autoStart", p.AutoStart),
                    new XAttribute("enable32Bit", p.Enable32BitAppOnWin64), new XAttribute("pipeline", p.ManagedPipelineMode),
                    new XAttribute("runtime", p.ManagedRuntimeVersion ?? ""), new XAttribute("identity", p.ProcessModel.IdentityType),
                    new XAttribute("idleTimeout", p.ProcessModel.IdleTimeout), new XAttribute("state", p.State))),
                Sites.Where(s => !s.Deleted).Select(s => new XElement("site", new XAttribute("id", s.Id), new XAttribute("state", s.State), new XAttribute("name", s.Name), new XAttribute("physicalPath", s.PhysicalPath),
                    new XAttribute("port", s.Port), new XAttribute("serverAutoStart", s.ServerAutoStart),
                    s.Applications.Select(a => new XElement("application", new XAttribute("path", a.Path), new XAttribute("applicationPool", a.ApplicationPoolName))))))
                .Save(StorePath);
        }

        public void Dispose()
        {
        }
    }
}
