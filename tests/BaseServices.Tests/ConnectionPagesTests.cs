/*
 * Tests the connection pages against a PostgreSQL database named by an environment variable, each
 * test in a fresh schema so runs do not clash. It also holds helpers that the button tests import:
 * ShowWizard builds a two-page wizard from an XML definition, PageControl fetches the control a
 * page was built with, and WhenOpen answers a window once a click opens it. The tests add a
 * connection through its dialog and let Next create the application's tables and grant rights.
 * They also check Next's refusals, save the role lists from the user-role page and call the
 * connection helpers directly.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using App.Resources2;
using Npgsql;
using PelnoBex.BaseServices;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.MetaData;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.UserControls;
using PelnoBex.BaseServices.WizardForm;
using Tests;
using Xunit;

namespace BaseServices.Tests
{
    public class ConnectionPagesTests
    {
        /// <summary>
        /// A new schema in the test database, and the connection string that works in it.
        /// </summary>
        private static string NewSchema(out string schema)
        {
            string connectionString = Environment.GetEnvironmentVariable("PELNOBEX_TEST_DB");
            // "s" followed by 32 hex digits from the "N" format, which makes a valid unquoted
            // identifier that never clashes with another run.
            schema = "s" + Guid.NewGuid().ToString("N");
            Query(connectionString, "CREATE SCHEMA " + schema);
            // Search Path makes unqualified table names resolve in the new schema, both in these
            // queries and in the code under test.
            return connectionString + ";Search Path=" + schema;
        }

        /// <summary>
        /// Returns the first column of each row of the first result set.
        /// </summary>
        private static List<object> Query(string connectionString, string sql)
        {
            List<object> values = new List<object>();
            using (NpgsqlConnection connection = new NpgsqlConnection(connectionString))
            {
                connection.Open();
                using (NpgsqlDataReader reader = new NpgsqlCommand(sql, connection).ExecuteReader())
                {
                    while (reader.Read())
                    {
                        values.Add(reader.GetValue(0));
                    }
                }
            }
            return values;
        }

        /// <summary>
        /// The wizard of one page holding the control, with the settings given as its child tags,
        /// and a page after it.
        /// </summary>
        internal static BaseWizard ShowWizard(Type control, string settings = "")
        {
            XmlDocument definition = new XmlDocument();
            // The assembly-qualified name lets the wizard load the control's type from the test
            // assembly. The empty second page gives Next somewhere to go.
            definition.LoadXml("<Wizard><Page><Control Type=\"" + control.AssemblyQualifiedName + "\" Dock=\"Fill\">" + settings + "</Control></Page><Page /></Wizard>");
            BaseWizard wizard = new BaseWizard(definition);
            // Shown without blocking, so the test keeps control and can click its buttons.
            wizard.Show();
            return wizard;
        }

        internal static T PageControl<T>(BaseWizard wizard, int page) where T : Control
        {
            // The cast throws if the page's first control is not a T.
            return (T)wizard.Wizard.WizardPages[page].Controls[0];
        }

        /// <summary>
        /// Answers the first open window that fits, once it opens.
        /// </summary>
        internal static void WhenOpen(Func<Form, bool> fits, Action<Form> answer)
        {
            Timer timer = new Timer();
            timer.Interval = 100;
            // Ticks run on the UI thread whenever a message loop pumps, including a dialog's, so
            // the answer runs while the click that opened the window is still waiting.
            timer.Tick += delegate
            {
                // Open forms are checked in the order they opened, and the first that fits is
                // used.
                Form form = Application.OpenForms.Cast<Form>().FirstOrDefault(fits);
                if (form != null)
                {
                    // Disposed before answering, so the answer runs once even if it pumps messages
                    // itself.
                    timer.Dispose();
                    answer(form);
                }
            };
            timer.Start();
        }

        private static void SaveConnection(string name, string connectionString, bool isFirstConnection)
        {
            // The fourth argument is the first-connection flag, and the connection string sits in
            // the fourth of the trailing text arguments.
            ConnectionItemHelper.SaveToDataSet(name, "", "", isFirstConnection, false, false, false, false, false, false, false, ConnectionItemHelper.GetConnectionsDataSet(),
                "", "", "", connectionString, "", "", "", "", "", "", "", "");
        }

        [Fact]
        public void ConnectionAddedWithTheDialogShowsAndNextCreatesTheApplicationsTables()
        {
            string schema;
            string connectionString = NewSchema(out schema);
            string user = "u" + Guid.NewGuid().ToString("N");
            ParamCache.InitCache();
            ConnectionItemHelper.GetConnectionsDataSet();
            // This user name becomes the e-mail address in CatUser, as the query below checks.
            ParamCache.GlobalWizardParams.AddCustomParam("UserName", "ann@example.org");
            // The stored credential user is granted rights on the new tables, which the privilege
            // query checks for catsettings.
            ParamCache.GlobalWizardParams.AddCustomParam(Constants.StoredDatabaseCredentialUsername, user);
            ParamCache.GlobalWizardParams.AddCustomParam(Constants.StoredDatabaseCredentialPassword, "secret");
            // The metadata flag, and the personalisation flag that the resource flag shares its key with.
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt2106Length26(), true);
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt1732Length34(), true);

            using (BaseWizard wizard = ShowWizard(typeof(CATConnectionDataGrid)))
            {
                CATConnectionDataGrid page = PageControl<CATConnectionDataGrid>(wizard, 0);
                DataGrid grid = page.Controls.OfType<DataGrid>().Single();
                Button add = page.Controls.OfType<Button>().Single();
                // Add is enabled while there is no connection.
                Assert.True(add.Enabled);
                WhenOpen(form => form is ConnectionItemEdit, dialog =>
                {
                    dialog.Controls.Find("ConnectionName", true)[0].Text = "Orders";
                    dialog.Controls.Find("ConnectionString1", true)[0].Text = connectionString;
                    ((Button)dialog.AcceptButton).PerformClick();
                });
                // The callback is registered first because the dialog blocks this click until it
                // is accepted.
                add.PerformClick();

                Assert.Equal("Orders", grid[0, 0]);
                // Once a connection exists, Add is disabled.
                Assert.False(add.Enabled);
                WizardButtons.FindButton(wizard, "Next >").PerformClick();
                // Next succeeded, so the wizard moved on to the second page.
                Assert.Equal(1, wizard.Wizard.SelectedIndex);
            }

            // Sorted by the first column. The names are lower case because PostgreSQL folds
            // unquoted identifiers, which is also why CatUser can be queried unquoted.
            List<object> tables = Query(connectionString, "SELECT table_name FROM information_schema.tables WHERE table_schema = '" + schema + "' ORDER BY 1");
            Assert.Equal(new object[] { "aspnet_sqlcachetablesforchangenotification", "catmenu", "catmetadataattribute", "catmetadatacolumn", "catmetadatatable",
                "catmetadatatablelist", "catpage", "catresource", "catresourcecategory", "catresourcetoresource", "catresourcetype", "catsettings",
                "cattempimage", "catuser" }, tables);
            Assert.Equal(new object[] { "ann@example.org" }, Query(connectionString, "SELECT EmailAddress FROM CatUser"));
            Assert.Equal(new object[] { true }, Query(connectionString, "SELECT has_table_privilege('" + user + "', 'catsettings', 'INSERT')"));
            // A new generator reads the saved connection back as exactly one item.
            ConnectionItem item = new BaseGenerator().ConnectionItems.Cast<ConnectionItem>().Single();
            Assert.Equal("Orders", item.ConnectionName);
            Assert.Equal(connectionString, item.ConnectionString1);
        }

        /// <summary>
        /// Presses Next and closes the message that it shows; true when one showed.
        /// </summary>
        private static bool NextShowsMessage(BaseWizard wizard)
        {
            bool messageShown = false;
            // Matches any window whose type name contains MessageBox. The flag is set through the
            // closure before the window is closed.
            WhenOpen(form => form.GetType().FullName.Contains("MessageBox"), message =>
            {
                messageShown = true;
                message.Close();
            });
            // The click returns only after the message is closed, so the flag is final when it is
            // returned.
            WizardButtons.FindButton(wizard, "Next >").PerformClick();
            return messageShown;
        }

        [Fact]
        public void NextWithNoConnectionStaysAndNextWhoseTablesFailGivesTheButtonsBack()
        {
            ParamCache.InitCache();
            ConnectionItemHelper.GetConnectionsDataSet();

            using (BaseWizard wizard = ShowWizard(typeof(CATConnectionDataGrid)))
            {
                // With no connection, Next shows a message and the wizard stays on the first page.
                Assert.True(NextShowsMessage(wizard));
                Assert.Equal(0, wizard.Wizard.SelectedIndex);

                // A schema that is not there: creating the first table fails, and the buttons come back.
                SaveConnection("Orders", Environment.GetEnvironmentVariable("PELNOBEX_TEST_DB") + ";Search Path=s" + Guid.NewGuid().ToString("N"), true);
                Assert.True(NextShowsMessage(wizard));
                // After the failure, Cancel is enabled again and the cursor is back to default, so
                // the page undid the state it set while working.
                Assert.True(WizardButtons.FindButton(wizard, "Cancel").Enabled);
                Assert.Equal(Cursors.Default, wizard.Cursor);
            }
        }

        [Fact]
        public void UserRolePageShowsTheStoredRolesAndSavesTheirLists()
        {
            ParamCache.InitCache();
            DataSet roles = new DataSet();
            // The table and its first column share one name from the string table.
            DataTable table = roles.Tables.Add(StringTable.DecodeAt17316Length16());
            table.Columns.Add(StringTable.DecodeAt17316Length16());
            table.Columns.Add(StringTable.DecodeAt63802Length24(), typeof(bool));
            table.Columns.Add(StringTable.DecodeAt63550Length22(), typeof(bool));
            // Admin has both flags, Clerk only the second and Guest neither, so each saved list
            // can be told apart.
            table.Rows.Add("Admin", true, true);
            table.Rows.Add("Clerk", false, true);
            table.Rows.Add("Guest", false, false);
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt17316Length18(), roles);

            using (BaseWizard wizard = ShowWizard(typeof(CATUserRoleDataGrid)))
            {
                DataGrid grid = PageControl<CATUserRoleDataGrid>(wizard, 0).Controls.OfType<DataGrid>().Single();
                // The grid is bound to the very dataset stored in the parameters, not to a copy.
                Assert.Same(roles, grid.DataSource);
                // Three rows through the binding manager for the grid's data member.
                Assert.Equal(3, grid.BindingContext[roles, grid.DataMember].Count);
                WizardButtons.FindButton(wizard, "Finish").PerformClick();
            }

            // The list of roles that may view shares its key with the list of all roles.
            string separator = StringTable.DecodeAt23434Length2();
            // Only Admin has the first flag set.
            Assert.Equal("Admin", ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt45980Length28()));
            // All three roles, joined in row order with the separator.
            Assert.Equal("Admin" + separator + "Clerk" + separator + "Guest", ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt31924Length26()));
            // The dataset itself stays in the parameters after Finish.
            Assert.Same(roles, ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt17316Length18()));
        }

        [Fact]
        public void HelpersKeepWhatIsThereAndRefuseWhatIsNoConnection()
        {
            string schema;
            string connectionString = NewSchema(out schema);
            ParamCache.InitCache();
            SaveConnection("Orders", "Host=nowhere.invalid", false);
            SaveConnection("Stock", connectionString, true);
            // Saving the name Orders again replaces its row rather than adding one, so two rows
            // remain, and Orders now points at the test schema.
            SaveConnection("Orders", connectionString, false);

            DataTable connections = ConnectionItemHelper.GetConnectionsDataSet().Tables[0];
            Assert.Equal(2, connections.Rows.Count);
            // Stock was saved with the first-connection flag, so its string is the primary one.
            Assert.Equal(connectionString, ConnectionItemHelper.GetPrimaryADOConnectionString());
            // Creates CatSettings beforehand with a column of its own and one row, to show that
            // the helper leaves an existing table alone.
            Query(connectionString, "CREATE TABLE CatSettings (Mine text); INSERT INTO CatSettings VALUES ('kept'); SELECT 1");
            // Both connections now point at this schema, so row 0 targets it whichever of them it
            // holds.
            MetaDataHelper.CreateSettingsTable(connections.Rows[0]);
            // The table kept its own column and row.
            Assert.Equal(new object[] { "kept" }, Query(connectionString, "SELECT * FROM CatSettings"));

            Assert.True(ConnectionItemHelper.IsValidADOConnectionString(connectionString));
            // Both the empty string and text that is not a connection string are rejected.
            Assert.False(ConnectionItemHelper.IsValidADOConnectionString(""));
            Assert.False(ConnectionItemHelper.IsValidADOConnectionString("nowhere"));
            // After a reset there are no connections, and the primary string is empty rather than
            // null.
            ParamCache.InitCache();
            Assert.Equal("", ConnectionItemHelper.GetPrimaryADOConnectionString());
        }
    }
}
