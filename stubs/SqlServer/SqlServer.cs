// Stand-in for Microsoft SQL Server (a host that Linux lacks), for the installer's database steps: a
// TDS listener on loopback that takes SqlClient's login without encryption and keeps the names of its
// databases in databases.txt in its store folder. CREATE DATABASE adds a name, DROP DATABASE removes
// it, and a login to a database that it does not hold fails with error 4060, as SQL Server's does.
// Every other batch or procedure call is answered as done, with no rows: it runs none of the SQL.
// Usage: SqlServerStandIn.exe <port> <store folder>. It writes its address ("127.0.0.1,<port>") to
// instances.txt in the store, where the installer's SqlDataSourceEnumerator stand-in finds it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServerStandIn
{
    public static class Program
    {
        static readonly string[] SystemDatabases = { "master", "tempdb", "model", "msdb" };
        static readonly object StoreLock = new object();
        static string databasesFile;

        public static void Main(string[] args)
        {
            int port = int.Parse(args[0]);
            Directory.CreateDirectory(args[1]);
            databasesFile = Path.Combine(args[1], "databases.txt");
            TcpListener listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            File.WriteAllText(Path.Combine(args[1], "instances.txt"), "127.0.0.1," + port + "\n");
            Console.WriteLine("SQL Server stand-in on 127.0.0.1," + port);
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        static List<string> Databases()
        {
            return File.Exists(databasesFile) ? File.ReadAllLines(databasesFile).Where(l => l != "").ToList() : new List<string>();
        }

        static bool Holds(string database)
        {
            return SystemDatabases.Concat(Databases()).Any(d => string.Equals(d, database, StringComparison.OrdinalIgnoreCase));
        }

        static void Serve(TcpClient client)
        {
            using (client)
            using (NetworkStream stream = client.GetStream())
            {
                try
                {
                    byte type;
                    byte[] message;
                    while ((message = Receive(stream, out type)) != null)
                    {
                        MemoryStream reply = new MemoryStream();
                        bool loggedIn = true;
                        switch (type)
                        {
                            case 0x12: PreLogin(reply); break;
                            case 0x10: loggedIn = Login(message, reply); break;
                            case 0x01: Batch(Encoding.Unicode.GetString(message, BitConverter.ToInt32(message, 0), message.Length - BitConverter.ToInt32(message, 0)), reply); break;
                            case 0x03: Done(reply, 0xFE, 0); break;
                            case 0x06: Done(reply, 0xFD, 0x20); break;
                            default: Done(reply, 0xFD, 0); break;
                        }
                        Send(stream, reply.ToArray());
                        if (!loggedIn) return;
                    }
                }
                catch (IOException)
                {
                }
            }
        }

        /// <summary>One message, joined from its packets; null when the client has gone.</summary>
        static byte[] Receive(Stream stream, out byte type)
        {
            MemoryStream message = new MemoryStream();
            byte[] header = new byte[8];
            type = 0;
            do
            {
                if (!ReadFully(stream, header, 8)) return null;
                type = header[0];
                byte[] body = new byte[(header[2] << 8 | header[3]) - 8];
                if (!ReadFully(stream, body, body.Length)) return null;
                message.Write(body, 0, body.Length);
            } while ((header[1] & 0x01) == 0);
            return message.ToArray();
        }

        static bool ReadFully(Stream stream, byte[] buffer, int count)
        {
            for (int read = 0, n; read < count; read += n)
                if ((n = stream.Read(buffer, read, count - read)) == 0) return false;
            return true;
        }

        /// <summary>Sends a reply (type 4) in packets of at most 4,096 bytes.</summary>
        static void Send(Stream stream, byte[] data)
        {
            int offset = 0;
            byte packetId = 1;
            do
            {
                int length = Math.Min(4096 - 8, data.Length - offset);
                bool last = offset + length == data.Length;
                stream.Write(new byte[] { 4, (byte)(last ? 1 : 0), (byte)((length + 8) >> 8), (byte)(length + 8), 0, 0, packetId++, 0 }, 0, 8);
                stream.Write(data, offset, length);
                offset += length;
            } while (offset < data.Length);
        }

        /// <summary>Version 15.0.2000, and no encryption: SqlClient then sends its login in the clear.</summary>
        static void PreLogin(MemoryStream reply)
        {
            byte[][] options = { new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
            int offset = options.Length * 5 + 1;
            for (int i = 0; i < options.Length; offset += options[i].Length, i++)
                reply.Write(new byte[] { (byte)i, (byte)(offset >> 8), (byte)offset, 0, (byte)options[i].Length }, 0, 5);
            reply.WriteByte(0xFF);
            foreach (byte[] option in options) reply.Write(option, 0, option.Length);
        }

        /// <summary>Takes any login to a database that the server holds (master when none is named).</summary>
        static bool Login(byte[] login, MemoryStream reply)
        {
            string database = Encoding.Unicode.GetString(login, BitConverter.ToUInt16(login, 68), BitConverter.ToUInt16(login, 70) * 2);
            if (database == "") database = "master";
            if (!Holds(database))
            {
                Token(reply, 0xAA, BitConverter.GetBytes(4060), new byte[] { 1, 11 },
                    UsVarChar("Cannot open database \"" + database + "\" requested by the login. The login failed."), BVarChar("127.0.0.1"), BVarChar(""), BitConverter.GetBytes(1));
                Done(reply, 0xFD, 0x02);
                return false;
            }
            Token(reply, 0xE3, new byte[] { 1 }, BVarChar(database), BVarChar("master"));
            Token(reply, 0xE3, new byte[] { 7, 5, 0x09, 0x04, 0xD0, 0x00, 0x34, 0 });
            Token(reply, 0xE3, new byte[] { 4 }, BVarChar("4096"), BVarChar("4096"));
            Token(reply, 0xAD, new byte[] { 1, 0x74, 0, 0, 4 }, BVarChar("SQL Server stand-in"), new byte[] { 15, 0, 0x07, 0xD0 });
            Done(reply, 0xFD, 0);
            return true;
        }

        static void Batch(string sql, MemoryStream reply)
        {
            Match match = Regex.Match(sql, @"^\s*(CREATE|DROP)\s+DATABASE\s+(?:\[((?:[^\]]|\]\])+)\]|(\w+))", RegexOptions.IgnoreCase);
            if (match.Success)
            {
                string name = match.Groups[2].Success ? match.Groups[2].Value.Replace("]]", "]") : match.Groups[3].Value;
                lock (StoreLock)
                {
                    List<string> databases = Databases().Where(d => !string.Equals(d, name, StringComparison.OrdinalIgnoreCase)).ToList();
                    if (match.Groups[1].Value.ToUpperInvariant() == "CREATE") databases.Add(name);
                    File.WriteAllLines(databasesFile, databases);
                }
                Console.WriteLine(match.Groups[1].Value.ToUpperInvariant() + " DATABASE " + name);
            }
            Done(reply, 0xFD, 0);
        }

        /// <summary>A token with a two-byte length before its data (ENVCHANGE, LOGINACK, ERROR).</summary>
        static void Token(MemoryStream reply, byte token, params byte[][] parts)
        {
            byte[] data = parts.SelectMany(p => p).ToArray();
            reply.WriteByte(token);
            reply.Write(BitConverter.GetBytes((ushort)data.Length), 0, 2);
            reply.Write(data, 0, data.Length);
        }

        /// <summary>DONE (0xFD) or DONEPROC (0xFE), final, with no row count.</summary>
        static void Done(MemoryStream reply, byte token, ushort status)
        {
            reply.WriteByte(token);
            reply.Write(BitConverter.GetBytes(status), 0, 2);
            reply.Write(new byte[10], 0, 10);
        }

        static byte[] BVarChar(string text)
        {
            return new[] { (byte)text.Length }.Concat(Encoding.Unicode.GetBytes(text)).ToArray();
        }

        static byte[] UsVarChar(string text)
        {
            return BitConverter.GetBytes((ushort)text.Length).Concat(Encoding.Unicode.GetBytes(text)).ToArray();
        }
    }
}
