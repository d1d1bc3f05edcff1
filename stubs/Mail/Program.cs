// Stand-in for the mail server that the console sends through (system.net/mailSettings): an SMTP
// server on loopback, from the netDumbster package, that keeps every message it receives as a
// file, so that what the console sent can be read back.
//   MailStandIn.exe PORT FOLDER
using System;
using System.IO;
using System.Threading;
using netDumbster.smtp;

public static class Program
{
    public static void Main(string[] args)
    {
        int port = int.Parse(args[0]);
        string folder = args[1];
        Directory.CreateDirectory(folder);
        SimpleSmtpServer server = Configuration.Configure().WithAddress(System.Net.IPAddress.Loopback).WithPort(port).Build();
        int count = 0;
        server.MessageReceived += (sender, e) =>
        {
            string name = DateTime.Now.ToString("yyyyMMdd-HHmmss") + "-" + Interlocked.Increment(ref count) + ".eml";
            File.WriteAllText(Path.Combine(folder, name), e.Message.Data);
        };
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" + port + ", messages in " + folder);
        Thread.Sleep(Timeout.Infinite);
    }
}
