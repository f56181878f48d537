using System;
using System.Data;
using System.IO;
using System.Security.Cryptography;
using System.Text;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.Security
{
    /// <summary>
    /// Encrypts connection strings with AES. The key and the IV are two files that share a base
    /// path: CreateKeyFiles writes them, ReadKeyFile and ReadIVFile read them back. Also creates,
    /// in the database of a connection row, the generated application's user table and the
    /// database user that the application connects as (the stored database credentials).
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

        public static void CreateSecurityTables(DataRow connection)
        {
            OleDbHelper.CreateTables(connection, OleDbHelper.NewTable("CatUser", "UserId identity", "EmailAddress", "Surname", "FirstName", "SecondName", "ContactNumber", "Password", "UserGroupId int"));
        }

        /// <summary>
        /// Creates the user table when it is missing and, while it holds no user, adds the
        /// wizard's user (the UserName parameter) as its first user.
        /// </summary>
        public static void AddDefaultUsersToAspNetDB(DataRow connection)
        {
            CreateSecurityTables(connection);
            string userName = ParamCache.GlobalWizardParams.FindCustomParam("UserName");
            if (userName != "")
            {
                OleDbHelper.ExecuteNonQuery((string)connection["ConnectionString1"], CommandType.Text,
                    "INSERT INTO CatUser (EmailAddress) SELECT @UserName WHERE NOT EXISTS (SELECT 1 FROM CatUser)", OleDbHelper.Parameter("UserName", userName));
            }
        }

        /// <summary>
        /// Creates the database user of the stored credentials, when they name one that does not
        /// exist yet.
        /// </summary>
        public static void CreateDBAccessUser(DataRow connection)
        {
            RunStatementFor(connection, "SELECT format('CREATE ROLE %I LOGIN PASSWORD %L', @Name, @Password) WHERE NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = @Name)");
        }

        /// <summary>
        /// Lets the database user of the stored credentials read and write the tables of the
        /// application's schema.
        /// </summary>
        public static void GrantPersonalisationRightsToDBAccessUser(DataRow connection)
        {
            RunStatementFor(connection, "SELECT format('GRANT SELECT, INSERT, UPDATE, DELETE ON ALL TABLES IN SCHEMA %I TO %I', current_schema(), @Name) WHERE EXISTS (SELECT 1 FROM pg_roles WHERE rolname = @Name)");
        }

        /// <summary>
        /// The query builds, from the stored credentials, the statement to run, or nothing; no
        /// credentials, nothing to run.
        /// </summary>
        private static void RunStatementFor(DataRow connection, string statementQuery)
        {
            string userName = ParamCache.GlobalWizardParams.FindCustomParam(Constants.StoredDatabaseCredentialUsername);
            string password = ParamCache.GlobalWizardParams.FindCustomParam(Constants.StoredDatabaseCredentialPassword);
            string connectionString = (string)connection["ConnectionString1"];
            object statement = userName == "" ? null : OleDbHelper.ExecuteScalar(connectionString, CommandType.Text, statementQuery,
                OleDbHelper.Parameter("Name", userName), OleDbHelper.Parameter("Password", password));
            if (statement is string)
            {
                OleDbHelper.ExecuteNonQuery(connectionString, CommandType.Text, (string)statement);
            }
        }
    }
}
