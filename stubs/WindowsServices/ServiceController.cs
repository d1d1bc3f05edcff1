// Stand-in for Windows' service manager (System.ServiceProcess), whose ServiceController.GetServices
// Mono doesn't implement, and which Linux lacks: the members the installer calls, over a plain file of
// services, services.txt in the folder that the setting (environment variable) SERVICES_STORE names,
// else in the current folder. Each line is a service's name, executable and status, split by tabs.
// Stop and Start change the status; ServiceInstaller.Uninstall removes the service. It runs no service.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Configuration.Install;
using System.IO;
using System.Linq;
using System.Threading;

namespace System.ServiceProcess
{
    public enum ServiceControllerStatus { Stopped = 1, StartPending, StopPending, Running, ContinuePending, PausePending, Paused }

    public class ServiceController
    {
        public string ServiceName { get; private set; }

        static string StorePath
        {
            get { return Path.Combine(Environment.GetEnvironmentVariable("SERVICES_STORE") ?? ".", "services.txt"); }
        }

        internal static List<string[]> Read()
        {
            return File.Exists(StorePath) ? File.ReadAllLines(StorePath).Where(l => l != "").Select(l => l.Split('\t')).ToList() : new List<string[]>();
        }

        internal static void Write(IEnumerable<string[]> services)
        {
            File.WriteAllLines(StorePath, services.Select(s => string.Join("\t", s)));
        }

        public static ServiceController[] GetServices()
        {
            return Read().Select(s => new ServiceController { ServiceName = s[0] }).ToArray();
        }

        public ServiceControllerStatus Status
        {
            get
            {
                string[] service = Read().FirstOrDefault(s => s[0] == ServiceName);
                if (service == null) throw new InvalidOperationException("Service " + ServiceName + " was not found on computer '.'.");
                return (ServiceControllerStatus)Enum.Parse(typeof(ServiceControllerStatus), service[2]);
            }
        }

        public bool CanStop
        {
            get { return Status == ServiceControllerStatus.Running; }
        }

        public void Stop()
        {
            SetStatus(ServiceControllerStatus.Stopped);
        }

        public void Start()
        {
            SetStatus(ServiceControllerStatus.Running);
        }

        public void WaitForStatus(ServiceControllerStatus desiredStatus)
        {
            while (Status != desiredStatus) Thread.Sleep(250);
        }

        void SetStatus(ServiceControllerStatus status)
        {
            List<string[]> services = Read();
            services.Where(s => s[0] == ServiceName).ToList().ForEach(s => s[2] = status.ToString());
            Write(services);
        }
    }

    public class ServiceInstaller
    {
        public InstallContext Context { get; set; }
        public string ServiceName { get; set; }

        /// <summary>Removes the service; one that isn't installed fails, as Windows' does.</summary>
        public void Uninstall(IDictionary savedState)
        {
            List<string[]> services = ServiceController.Read();
            if (!services.Any(s => s[0] == ServiceName)) throw new InvalidOperationException("The specified service does not exist as an installed service.");
            ServiceController.Write(services.Where(s => s[0] != ServiceName));
        }
    }
}
