using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace CALRAZO
{
    /// <summary>
    /// The console's column cipher: AES in CBC mode, its key and IV drawn from the key text, the
    /// result in Base64. The same text and key always give the same result, because the login
    /// procedure compares stored and typed passwords in their encrypted form.
    /// </summary>
    public static class Encryption
    {
        public static string Encrypt(string text, string key)
        {
            using (Aes cipher = CreateCipher(key))
            {
                return Transform(text ?? "", cipher);
            }
        }

        /// <summary>An empty text stays empty.</summary>
        public static string Decrypt(string text, string key)
        {
            if (string.IsNullOrEmpty(text))
            {
                return "";
            }
            using (Aes cipher = CreateCipher(key))
            {
                return Untransform(text, cipher);
            }
        }

        internal static Aes CreateCipher(string key)
        {
            byte[] keyBytes = Encoding.UTF8.GetBytes(key);
            Aes cipher = Aes.Create();
            cipher.Mode = CipherMode.CBC;
            cipher.Padding = PaddingMode.PKCS7;
            using (SHA256 sha = SHA256.Create())
            {
                cipher.Key = sha.ComputeHash(keyBytes);
            }
            using (MD5 md5 = MD5.Create())
            {
                cipher.IV = md5.ComputeHash(keyBytes);
            }
            return cipher;
        }

        internal static string Transform(string text, Aes cipher)
        {
            byte[] plain = Encoding.UTF8.GetBytes(text);
            using (ICryptoTransform encryptor = cipher.CreateEncryptor())
            {
                return Convert.ToBase64String(encryptor.TransformFinalBlock(plain, 0, plain.Length));
            }
        }

        internal static string Untransform(string text, Aes cipher)
        {
            byte[] encrypted = Convert.FromBase64String(text);
            using (ICryptoTransform decryptor = cipher.CreateDecryptor())
            {
                return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(encrypted, 0, encrypted.Length));
            }
        }
    }

    /// <summary>
    /// The cipher that the console shares with the GalraTro client for its password: the client
    /// sends it encrypted and the console hands it out encrypted. keyGenerator and setupCipher are
    /// called before decrypt or encrypt.
    /// </summary>
    public class SharedEncryption
    {
        private const string SharedKey = "SHARED_KEY_PLACEHOLDER";
        private string key;
        private Aes cipher;

        public void keyGenerator()
        {
            key = SharedKey;
        }

        public void setupCipher()
        {
            cipher = Encryption.CreateCipher(key);
        }

        public string decrypt(string text)
        {
            return string.IsNullOrEmpty(text) ? "" : Encryption.Untransform(text, cipher);
        }

        public string encrypt(string text)
        {
            return Encryption.Transform(text ?? "", cipher);
        }
    }
}
