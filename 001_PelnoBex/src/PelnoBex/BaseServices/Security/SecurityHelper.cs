using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace PelnoBex.BaseServices.Security
{
    /// <summary>
    /// Encrypts connection strings with AES. The key and the IV are two files that share a base
    /// path: CreateKeyFiles writes them, ReadKeyFile and ReadIVFile read them back.
    /// </summary>
    public static class SecurityHelper
    {
        /// <summary>
        /// The UTF-8 text encrypted with the key and IV, as Base64.
        /// </summary>
        public static string EncryptConnectionString(string plainText, byte[] key, byte[] iv)
        {
            using (Aes aes = Aes.Create())
            using (ICryptoTransform encryptor = aes.CreateEncryptor(key, iv))
            {
                byte[] plain = Encoding.UTF8.GetBytes(plainText);
                return Convert.ToBase64String(encryptor.TransformFinalBlock(plain, 0, plain.Length));
            }
        }

        public static byte[] ReadKeyFile(string keyFileBase, string extension)
        {
            return File.ReadAllBytes(keyFileBase + extension);
        }

        public static byte[] ReadIVFile(string keyFileBase, string extension)
        {
            return File.ReadAllBytes(keyFileBase + extension);
        }

        /// <summary>
        /// Writes a new random key to keyFileBase + keyExtension and IV to keyFileBase + ivExtension.
        /// </summary>
        public static void CreateKeyFiles(string keyFileBase, string keyExtension, string ivExtension)
        {
            using (Aes aes = Aes.Create())
            {
                aes.GenerateKey();
                aes.GenerateIV();
                File.WriteAllBytes(keyFileBase + keyExtension, aes.Key);
                File.WriteAllBytes(keyFileBase + ivExtension, aes.IV);
            }
        }
    }
}
