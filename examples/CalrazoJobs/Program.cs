// Example: runs the two jobs of the shared library CALRAZO, as a scheduler of the console would.
//   CalrazoJobs.exe import                     adds the CRM's leads, accounts and customers to MailChimp
//   CalrazoJobs.exe adsync LICENSE WEB.CONFIG  loads the directory's users into the console's users
// App.config names the databases, the MailChimp address and the directory (see README).
using System;

public static class Program
{
    public static int Main(string[] args)
    {
        switch (args.Length > 0 ? args[0] : "")
        {
            case "import":
                new CALRAZO.ThirdParty().ImportCRMtoMailChimp(false, "");
                Console.WriteLine("CRM import to MailChimp finished.");
                return 0;
            case "adsync":
                bool loaded = new CALRAZO.BL().LoadUsersFromAD(args[1], args[2], false, "");
                Console.WriteLine("Directory user sync: " + (loaded ? "done" : "refused or failed"));
                return loaded ? 0 : 1;
            default:
                Console.Error.WriteLine("usage: CalrazoJobs.exe import | adsync LICENSE WEB.CONFIG");
                return 2;
        }
    }
}
