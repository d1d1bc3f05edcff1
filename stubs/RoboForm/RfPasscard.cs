// Stand-in for RoboForm's passcard engine (the RfPasscard coclass of ROBOFORMLib), which needs
// RoboForm's COM server. It reads and writes passcards in a plain form of its own:
//   [Passcard]
//   MasterPassword=<SHA-256 of the master password, hex>
//   <field name>=<field value>      one line a field, in form order
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;

namespace ROBOFORMLib
{
    public class RfPasscardField
    {
        public RfPasscardField(string name, string value)
        {
            Name = name;
            Value = value;
        }

        public string Name { get; private set; }
        public string Value { get; private set; }
    }

    public class RfPasscard
    {
        private const string Header = "[Passcard]";
        private const int RfFileError = unchecked((int)0x80040004);
        private const int RfWriteError = unchecked((int)0x80040005);
        private readonly List<RfPasscardField> fields = new List<RfPasscardField>();
        private string password = "";

        /// <summary>The passcard's fields in form order, as last loaded.</summary>
        public IEnumerable<RfPasscardField> Fields
        {
            get { return fields; }
        }

        /// <summary>Opens the passcard with its master password; a wrong password or a bad file throws COMException.</summary>
        public void LoadFromFile(string sFilePath, string sPassword)
        {
            string[] lines;
            try
            {
                lines = File.ReadAllLines(sFilePath);
            }
            catch (Exception ex)
            {
                throw new COMException("Can not open file '" + sFilePath + "': " + ex.Message, RfFileError);
            }
            if (lines.Length < 2 || lines[0] != Header || lines[1] != "MasterPassword=" + Hash(sPassword))
            {
                throw new COMException("Can not open file '" + sFilePath + "': not a passcard or a wrong master password.", RfFileError);
            }
            fields.Clear();
            for (int i = 2; i < lines.Length; i++)
            {
                int equals = lines[i].IndexOf('=');
                if (equals > 0)
                {
                    fields.Add(new RfPasscardField(lines[i].Substring(0, equals), lines[i].Substring(equals + 1)));
                }
            }
            password = sPassword ?? "";
        }

        public void SaveToFile(string sFilePath)
        {
            SaveToFile(sFilePath, password);
        }

        /// <summary>Writes the passcard under another master password.</summary>
        public void SaveToFile(string sFilePath, string sPassword)
        {
            StringBuilder text = new StringBuilder(Header + "\n" + "MasterPassword=" + Hash(sPassword) + "\n");
            foreach (RfPasscardField field in fields)
            {
                text.Append(field.Name + "=" + field.Value + "\n");
            }
            try
            {
                File.WriteAllText(sFilePath, text.ToString());
            }
            catch (Exception ex)
            {
                throw new COMException("Can not write file '" + sFilePath + "': " + ex.Message, RfWriteError);
            }
            password = sPassword ?? "";
        }

        private static string Hash(string text)
        {
            using (SHA256 sha = SHA256.Create())
            {
                return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(text ?? ""))).Replace("-", "");
            }
        }
    }
}
