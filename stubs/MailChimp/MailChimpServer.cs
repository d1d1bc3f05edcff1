// Stand-in for MailChimp's REST API (v3.0) on loopback, holding one account with its lists and
// their members in memory. It answers the calls that CALRAZO.ThirdParty makes:
//   GET  /3.0/                               the account (account_id, account_name)
//   GET  /3.0/lists/{id}                     a list
//   GET  /3.0/lists/{id}/members             the list's members
//   POST /3.0/lists/{id}/members             adds a member (400 when the address is there already)
//   DELETE /3.0/lists/{id}/members/{hash}    removes a member
// A member's id is the MD5 of its lower-case address, as MailChimp's is.
//   MailChimpStandIn.exe PORT ACCOUNT_ID "ACCOUNT NAME" LIST_ID [LIST_ID ...]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Newtonsoft.Json.Linq;

public class MailChimpServer
{
    private readonly HttpListener listener = new HttpListener();
    private readonly string accountId;
    private readonly string accountName;
    private readonly Dictionary<string, List<JObject>> lists = new Dictionary<string, List<JObject>>();

    public MailChimpServer(int port, string accountId, string accountName, IEnumerable<string> listIds)
    {
        this.accountId = accountId;
        this.accountName = accountName;
        foreach (string id in listIds)
        {
            lists[id] = new List<JObject>();
        }
        // Plain HTTP on loopback, and no Authorization header is checked, whereas MailChimp
        // refuses a request that lacks a valid API key.
        listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
    }

    public static void Main(string[] args)
    {
        MailChimpServer server = new MailChimpServer(int.Parse(args[0]), args[1], args[2], args.Skip(3));
        server.Start();
        Console.WriteLine("MailChimp stand-in on 127.0.0.1:" + args[0]);
        Thread.Sleep(Timeout.Infinite);
    }

    /// <summary>The members of a list, for a look at what the import left there.</summary>
    public IList<JObject> Members(string listId)
    {
        lock (lists)
        {
            return lists[listId].ToList();
        }
    }

    public void Start()
    {
        listener.Start();
        new Thread(() =>
        {
            while (listener.IsListening)
            {
                HttpListenerContext context;
                try { context = listener.GetContext(); }
                catch (HttpListenerException) { return; }
                Answer(context);
            }
        }) { IsBackground = true }.Start();
    }

    public void Stop()
    {
        listener.Stop();
    }

    private void Answer(HttpListenerContext context)
    {
        string[] path = context.Request.Url.AbsolutePath.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
        string method = context.Request.HttpMethod;
        int status = 200;
        JToken body;
        lock (lists)
        {
            List<JObject> members = path.Length >= 3 && path[1] == "lists" && lists.ContainsKey(path[2]) ? lists[path[2]] : null;
            if (path.Length == 1 && method == "GET")
            {
                body = new JObject { ["account_id"] = accountId, ["account_name"] = accountName };
            }
            else if (members != null && path.Length == 3 && method == "GET")
            {
                // Only id and stats.member_count are filled in, out of the many fields MailChimp
                // returns for a list.
                body = new JObject { ["id"] = path[2], ["stats"] = new JObject { ["member_count"] = members.Count } };
            }
            else if (members != null && path.Length == 4 && path[3] == "members" && method == "GET")
            {
                // Every member comes back in one response, with count and offset ignored, whereas
                // MailChimp pages members ten at a time by default.
                body = new JObject { ["members"] = new JArray(members), ["total_items"] = members.Count };
            }
            else if (members != null && path.Length == 4 && path[3] == "members" && method == "POST")
            {
                // The body is stored as sent, without the check on the required status field that
                // MailChimp makes.
                JObject member = JObject.Parse(new StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd());
                member["id"] = Hash((string)member["email_address"]);
                if (members.Any(m => (string)m["id"] == (string)member["id"]))
                {
                    status = 400;
                    body = new JObject { ["title"] = "Member Exists" };
                }
                else
                {
                    members.Add(member);
                    body = member;
                }
            }
            else if (members != null && path.Length == 5 && path[3] == "members" && method == "DELETE")
            {
                status = members.RemoveAll(m => (string)m["id"] == path[4]) > 0 ? 204 : 404;
                body = new JObject();
            }
            else
            {
                // Errors carry only a title, without the status and detail fields that MailChimp's
                // error bodies include.
                status = 404;
                body = new JObject { ["title"] = "Resource Not Found" };
            }
        }
        byte[] bytes = Encoding.UTF8.GetBytes(body.ToString());
        context.Response.StatusCode = status;
        context.Response.ContentType = "application/json";
        context.Response.OutputStream.Write(bytes, 0, status == 204 ? 0 : bytes.Length);
        context.Response.Close();
    }

    private static string Hash(string email)
    {
        using (MD5 md5 = MD5.Create())
        {
            return BitConverter.ToString(md5.ComputeHash(Encoding.UTF8.GetBytes((email ?? "").ToLowerInvariant()))).Replace("-", "").ToLowerInvariant();
        }
    }
}
