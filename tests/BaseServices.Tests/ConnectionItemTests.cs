/*
 * Checks that a connection item's encrypted connection string is AES ciphertext under the key and
 * IV files named by the Key_File parameter. Decrypting with the same files gives back the plain
 * string, and pointing the parameter at another pair of files gives a different ciphertext.
 * Decrypt reads both files by base name plus the build's extensions and expects Base64 text
 * holding UTF-8 bytes.
 */
using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.Security;
using Xunit;

namespace BaseServices.Tests
{
    public class ConnectionItemTests
    {
        private static string Decrypt(string cipherText, string keyFileBase)
        {
            using (Aes aes = Aes.Create())
            using (ICryptoTransform decryptor = aes.CreateDecryptor(SecurityHelper.ReadKeyFile(keyFileBase, Build.Extension_Key), SecurityHelper.ReadIVFile(keyFileBase, Build.Extension_IV)))
            {
                byte[] cipher = Convert.FromBase64String(cipherText);
                return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(cipher, 0, cipher.Length));
            }
        }

        [Fact]
        public void EncryptedConnectionStringDecryptsWithTheBuildsKeyFiles()
        {
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());
            Directory.CreateDirectory(folder);
            string keyFile = Path.Combine(folder, "build");
            string otherKeyFile = Path.Combine(folder, "other");
            // Two independent key and IV pairs in the same folder, so the only difference between
            // the runs is which base name the parameter holds.
            SecurityHelper.CreateKeyFiles(keyFile, Build.Extension_Key, Build.Extension_IV);
            SecurityHelper.CreateKeyFiles(otherKeyFile, Build.Extension_Key, Build.Extension_IV);
            ParamCache.InitCache();
            ParamCache.GlobalWizardParams.AddCustomParam(Build.Key_File, keyFile);
            ConnectionItem item = new ConnectionItem();
            item.ConnectionString1 = "Host=db;Database=orders;Username=app";

            // The property encrypts on each read, using whichever key file the parameter names at
            // that moment.
            string encrypted = item.ConnectionString1Encrypted;

            Assert.NotEqual(item.ConnectionString1, encrypted);
            Assert.Equal(item.ConnectionString1, Decrypt(encrypted, keyFile));
            ParamCache.GlobalWizardParams.AddCustomParam(Build.Key_File, otherKeyFile);
            // Reading again after the switch re-encrypts under the other key, so the result
            // differs.
            Assert.NotEqual(encrypted, item.ConnectionString1Encrypted);
        }
    }
}
