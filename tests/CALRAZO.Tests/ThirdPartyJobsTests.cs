/*
 * Tests two of CALRAZO's jobs. The CRM-to-MailChimp import runs against a local MailChimp server
 * on port 8199. The directory sync runs as a separate mono process. Its results are checked as
 * rows of JALVIRIOUser in MySQL. Execute and Count each open a new connection from the JALVIRIO
 * connection string and close it before returning.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Text;
using MySqlConnector;
using Xunit;

/// <summary>CALRAZO's own jobs against their stand-ins: MailChimp, the CRM database and the directory.</summary>
public class ThirdPartyJobsTests
{
    /// <summary>
    /// These four list ids are given to the server in this order when it is created.
    /// </summary>
    private const string LeadList = "b3eba9b041", AccountList = "b137346ebc", RFList = "1513d7ca29", GSList = "8cd4a2a16e";

    [Fact]
    public void TheImportAddsTheCrmsPeopleAndTakesAccountsOffTheLeadList()
    {
        MailChimpServer mailChimp = new MailChimpServer(8199, "YOUR_MAILCHIMP_ACCOUNT_ID", "Valrabex Systems Inc.",
            new[] { LeadList, AccountList, RFList, GSList });
        mailChimp.Start();
        try
        {
            // Wait blocks until the POST finishes, so the member is on the lead list before the
            // import runs.
            using (HttpClient client = new HttpClient())
            {
                // Carl was a lead before he became an account.
                client.PostAsync("http://127.0.0.1:8199/3.0/lists/" + LeadList + "/members",
                    new StringContent("{\"email_address\":\"carl.diaz@customer.test\",\"status\":\"subscribed\"}", Encoding.UTF8, "application/json")).Wait();
            }
            // The import's two arguments are passed as they stand.
            new CALRAZO.ThirdParty().ImportCRMtoMailChimp(false, "");
            // Emails are sorted, so the assertions don't depend on the order in which the server
            // lists members.
            Func<string, string[]> emails = list => mailChimp.Members(list).Select(m => (string)m["email_address"]).OrderBy(e => e).ToArray();
            // The member posted above is an account, so the import removes it from the lead list
            // and it appears on the account list instead.
            Assert.Equal(new[] { "ann.lee@prospect.test", "bo.chan@prospect.test" }, emails(LeadList));
            Assert.Equal(new[] { "carl.diaz@customer.test" }, emails(AccountList));
            Assert.Equal(new[] { "dina.ek@customer.test" }, emails(RFList));
            Assert.Equal(new[] { "eli.fox@customer.test" }, emails(GSList));
            Assert.Equal("Ann", (string)mailChimp.Members(LeadList).First(m => (string)m["email_address"] == "ann.lee@prospect.test")["merge_fields"]["FNAME"]);
        }
        finally
        {
            // Stopping the server in finally frees port 8199 even when an assertion fails.
            mailChimp.Stop();
        }
    }

    [Fact]
    public void TheDirectorySyncNeedsALicenseAndAddsNoUserPastItsCalCount()
    {
        // Turns on the directory link for company 1 and adds a console user with an old email
        // address. The doubled backslashes are C# escapes, so the stored path holds single ones.
        Execute("UPDATE Company SET EnableADLink = @On WHERE CID = @CID; " +
                "INSERT INTO JALVIRIOUser (CID, UserName, DisplayName, Email, RFDataPath) VALUES (@CID, @Name, @Name, @Email, @Path)",
            "@On", true, "@CID", 1, "@Name", "jsmith", "@Email", "old@valrabex.test", "@Path", "RFData\\jsmith\\");

        // A license file that doesn't exist makes the program exit with 1, and no user gets an
        // ADSync value.
        Assert.Equal(1, RunExample("adsync", "no-such-license.xml", "ConsoleSite/Site/Web.config"));
        Assert.Equal(0, Count("ADSync IS NOT NULL"));

        // A license document that holds no license grants no seats: known users are refreshed,
        // new ones wait and the console's users that the directory lacks are archived.
        string noLicense = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".xml");
        // The Licenses element is empty, so the document grants no seats.
        File.WriteAllText(noLicense, "<JALVIRIO><Licenses /></JALVIRIO>");
        Assert.Equal(0, RunExample("adsync", noLicense, "ConsoleSite/Site/Web.config"));
        Assert.Equal(1, Count("UserName = 'jsmith' AND DeletedDate IS NULL AND ADSync IS NOT NULL"));
        Assert.Equal(0, Count("UserName = 'mlopez'"));
        Assert.Equal(1, Count("UserName = 'admin' AND DeletedDate IS NOT NULL"));
    }

    /// <summary>Runs the README's example program from the project's folder (the sync reads the directory there).</summary>
    private static int RunExample(params string[] args)
    {
        // Walks up from the test binaries' folder to the first parent that holds the solution
        // file.
        string root = AppDomain.CurrentDomain.BaseDirectory;
        while (!File.Exists(Path.Combine(root, "Valrabex.slnx"))) root = Path.GetDirectoryName(root.TrimEnd('/'));
        // Each argument is quoted, so a path containing spaces stays a single argument.
        System.Diagnostics.ProcessStartInfo start = new System.Diagnostics.ProcessStartInfo("mono",
            "examples/CalrazoJobs/bin/Debug/CalrazoJobs.exe " + string.Join(" ", args.Select(a => "\"" + a + "\"")));
        start.WorkingDirectory = root;
        // With shell execution off, the process starts directly and uses WorkingDirectory as its
        // current folder.
        start.UseShellExecute = false;
        using (System.Diagnostics.Process example = System.Diagnostics.Process.Start(start))
        {
            example.WaitForExit();
            // The exit code is what the tests assert on.
            return example.ExitCode;
        }
    }

    private static MySqlConnection Open()
    {
        MySqlConnection connection = new MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings["JALVIRIO"].ConnectionString);
        connection.Open();
        return connection;
    }

    private static void Execute(string sql, params object[] parameters)
    {
        using (MySqlConnection connection = Open())
        using (MySqlCommand command = new MySqlCommand(sql, connection))
        {
            // Parameters come as name and value pairs: item i is a name and item i+1 is its value,
            // so the list must have an even length.
            for (int i = 0; i < parameters.Length; i += 2) command.Parameters.AddWithValue((string)parameters[i], parameters[i + 1]);
            command.ExecuteNonQuery();
        }
    }

    private static int Count(string condition)
    {
        using (MySqlConnection connection = Open())
        using (MySqlCommand command = new MySqlCommand("SELECT COUNT(*) FROM JALVIRIOUser WHERE " + condition, connection))
        {
            // ExecuteScalar returns an object, and Convert.ToInt32 turns the count into an int.
            return Convert.ToInt32(command.ExecuteScalar());
        }
    }
}
