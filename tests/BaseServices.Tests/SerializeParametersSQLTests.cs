/*
 * Runs an integration test against the PostgreSQL database whose connection string is in
 * PELNOBEX_TEST_DB. It resets the shared parameter store and gives it a unique namespace. It then
 * adds menu and page records to a generator that has two connections, serializes twice, and reads
 * the rows back filtered by that project name.
 */
using System;
using System.Collections.Generic;
using Npgsql;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.Parameters;
using Xunit;

namespace BaseServices.Tests
{
    public class SerializeParametersSQLTests
    {
        [Fact]
        public void ParametersAndRecordsGoToThePrimaryDatabase()
        {
            string connectionString = Environment.GetEnvironmentVariable("PELNOBEX_TEST_DB");
            // A fresh project name on each run keeps rows from earlier runs out of every WHERE
            // filter below.
            string project = "Orders" + Guid.NewGuid().ToString("N");
            // InitCache replaces the shared store, so the namespace added next is the only custom
            // value the serialized parameters start from.
            ParamCache.InitCache();
            ParamCache.GlobalWizardParams.AddCustomParam("NameSpace", project);
            BaseGenerator generator = new BaseGenerator();
            // The .invalid domain never resolves. Only the connection marked IsFirstConnection is
            // expected to receive the records.
            generator.ConnectionItems.Add(new ConnectionItem { ConnectionString1 = "Host=nowhere.invalid" });
            generator.ConnectionItems.Add(new ConnectionItem { ConnectionString1 = connectionString, IsFirstConnection = true });

            Assert.Equal("Reports", generator.AddMenuRecord("", "Reports", "folder.gif", true, "", "", ""));
            // The same label is added twice, and the test expects the second to come back with a
            // numeric suffix.
            Assert.Equal("Reports2", generator.AddMenuRecord("", "Reports", "folder.gif", true, "", "", ""));
            generator.AddMenuRecord("103", "Maintain Settings", "File32.gif", false, "admin\\CatSettingsEdit.aspx", "");
            generator.AddPageRecord("CatResource", "Attributes", "ResourceID", "ResourceID", project, "CatResourceAttributeEdit.aspx", "");
            generator.SerializeParametersSQL();
            // A second generation replaces the records of the first.
            generator.SerializeParametersSQL();

            using (NpgsqlConnection connection = new NpgsqlConnection(connectionString))
            {
                connection.Open();
                NpgsqlCommand menus = new NpgsqlCommand("SELECT Label, Display, LinkURL FROM CatMenu WHERE ProjectName = @project ORDER BY MenuId", connection);
                menus.Parameters.AddWithValue("project", project);
                List<string> rows = new List<string>();
                using (NpgsqlDataReader reader = menus.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        // Display is read as an integer. For the two folders the link is empty,
                        // which leaves the trailing space seen in the expected rows.
                        rows.Add(reader.GetString(0) + " " + reader.GetInt32(1) + " " + reader.GetString(2));
                    }
                }
                // Exactly three rows show that the second serialization replaced the first set
                // instead of adding to it.
                Assert.Equal(new[] { "Reports 1 ", "Reports2 1 ", "Maintain Settings 0 admin\\CatSettingsEdit.aspx" }, rows);

                NpgsqlCommand pages = new NpgsqlCommand("SELECT PageURL FROM CatPage WHERE ProjectName = @project", connection);
                pages.Parameters.AddWithValue("project", project);
                Assert.Equal("CatResourceAttributeEdit.aspx", pages.ExecuteScalar());

                NpgsqlCommand parameters = new NpgsqlCommand("SELECT Parameters FROM CatWizardParameters WHERE ProjectName = @project", connection);
                parameters.Parameters.AddWithValue("project", project);
                // Contains is used because the column holds the whole serialized store, of which
                // the namespace value is only a part.
                Assert.Contains(project, (string)parameters.ExecuteScalar());
            }
        }
    }
}
