// Stand-in for the IIS 6 WMI provider (root\MicrosoftIISv2) through System.Management, which Mono's
// classes can't reach: the members the installer calls, over the store of ServerManager.cs, so that
// the pools that Microsoft.Web.Administration writes are the ones that WMI sees.
// IIsApplicationPool='W3SVC/AppPools/<name>' is a pool, whose Start and Stop change its state;
// IIsApplicationPoolSetting is the class whose instances are the pools.
using System;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.Web.Administration;

namespace System.Management
{
    public class ManagementBaseObject : IDisposable
    {
        public void Dispose()
        {
        }
    }

    public class InvokeMethodOptions
    {
        public TimeSpan Timeout { get; set; }
    }

    public class ManagementObject : ManagementBaseObject
    {
        readonly string path;

        public ManagementObject(string path)
        {
            this.path = path;
        }

        /// <summary>Start and Stop take no parameters.</summary>
        public ManagementBaseObject GetMethodParameters(string methodName)
        {
            return null;
        }

        public ManagementBaseObject InvokeMethod(string methodName, ManagementBaseObject inParameters, InvokeMethodOptions options)
        {
            ServerManager manager = new ServerManager();
            ApplicationPool pool = manager.ApplicationPools[Regex.Match(path, @"AppPools/([^'""]*)").Groups[1].Value];
            if (pool == null) throw new InvalidOperationException("Not found");
            if (!new[] { "start", "stop" }.Contains(methodName.ToLowerInvariant())) throw new InvalidOperationException("Method not found: " + methodName);
            pool.State = methodName.ToLowerInvariant() == "start" ? "Started" : "Stopped";
            manager.CommitChanges();
            return null;
        }

        public override string ToString()
        {
            return path;
        }
    }

    public class ManagementClass
    {
        readonly string path;

        public ManagementClass(string path)
        {
            this.path = path;
        }

        public ManagementObject[] GetInstances()
        {
            return new ServerManager().ApplicationPools.Select(p => new ManagementObject(path + ".Name=\"W3SVC/AppPools/" + p.Name + "\"")).ToArray();
        }
    }
}
