/*
 * Drives the schema wizard the way the development environment would. The blocking Execute call
 * shows the wizard, and a timer polls for the wizard's window, runs the test's setup action inside
 * it, then clicks the named buttons in turn. Each test builds a fake DTE rooted in a fresh
 * temporary folder and sometimes stores a primary connection from within the open window. It then
 * checks the returned wizard result against the static schema and parameter caches that the run
 * filled. The caches are read only after Execute returns, once the wizard has closed.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using EnvDTE;
using App.Resources;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.SchemaHandler.SchemaHandlerADO;
using VisualStudio;
using Tests;
using Xunit;

namespace App.Tests
{
    public class SchemaWizardTests
    {
        /// <summary>
        /// New-project context in the EnvDTE order: wizard kind, project name, local directory,
        /// installation directory, exclusive flag, solution name and silent flag. Callers clone it
        /// because Execute passes the array by ref.
        /// </summary>
        private static readonly object[] NewProject = { EnvDTE.Constants.vsWizardNewProject, "Orders", "/tmp/Orders", "/opt", true, "Orders", false };

        /// <summary>
        /// Runs the wizard as Visual Studio does in that context, doing what the user does once the
        /// wizard's window is open, then pressing the named buttons in turn.
        /// </summary>
        private static wizardResult Execute(VsDte dte, object[] contextParams, Action onOpen, string[] buttons, params object[] customParams)
        {
            // Stays at failure unless the wizard writes a result back through the ref argument.
            wizardResult result = wizardResult.wizardResultFailure;
            // A Windows Forms timer ticks on this thread's message loop, so the ticks fire only
            // while the wizard pumps messages inside the Execute call below.
            Timer timer = new Timer();
            timer.Interval = 100;
            timer.Tick += delegate
            {
                // On early ticks the wizard's window may not exist yet, and those ticks do
                // nothing.
                BaseWizard wizard = Application.OpenForms.OfType<BaseWizard>().FirstOrDefault();
                if (wizard != null)
                {
                    // Stopped before acting, so that a tick raised while a clicked button's
                    // handler pumps messages cannot replay the setup and clicks.
                    timer.Stop();
                    // Runs while the window is open, so anything it stores, such as a connection,
                    // is there before Finish or Next reads it.
                    onOpen();
                    foreach (string button in buttons)
                    {
                        // Buttons are found by their caption, for example "Next >", and clicked in
                        // the order given.
                        WizardButtons.FindButton(wizard, button).PerformClick();
                    }
                    // A wizard that the buttons leave open ends as cancelled, not as a hung run.
                    if (wizard.DialogResult == DialogResult.None)
                    {
                        wizard.Close();
                    }
                }
            };
            timer.Start();
            // Blocks until the wizard closes. The context and custom parameters go by ref, as the
            // wizard interface's Execute takes them, and the zero handle means there is no owner
            // window.
            new SchemaWizard().Execute(dte, IntPtr.Zero, ref contextParams, ref customParams, ref result);
            // Disposed after the run, so no tick outlives the wizard.
            timer.Dispose();
            return result;
        }

        /// <summary>
        /// Shorthand for a new-project run that does nothing on open and presses one button. It
        /// clones NewProject so the shared array stays untouched for other tests.
        /// </summary>
        private static wizardResult Execute(VsDte dte, string button, params object[] customParams)
        {
            return Execute(dte, (object[])NewProject.Clone(), delegate { }, new[] { button }, customParams);
        }

        /// <summary>
        /// Stores the primary connection as the connection page's dialog does.
        /// </summary>
        private static void StoreConnection(string connectionString)
        {
            // Saves the connection under the name Orders with the first-connection flag set, which
            // makes it the primary connection that Finish reads.
            ConnectionItemHelper.SaveToDataSet("Orders", "", "", true, false, false, false, false, false, false, false, ConnectionItemHelper.GetConnectionsDataSet(),
                "", "", "", connectionString, "", "", "", "", "", "", "", "");
        }

        [Fact]
        public void FinishReadsThePrimaryConnectionsSchemaAndGeneratesInEitherContext()
        {
            // Add-item context in the EnvDTE order: wizard kind, project name, project items (null
            // here), local directory, item name, installation directory and silent flag.
            object[] addItem = { EnvDTE.Constants.vsWizardAddItem, "Orders", null, "/tmp/Orders", "Customer.aspx", "/opt", false };
            foreach (object[] context in new[] { NewProject, addItem })
            {
                // A new folder for each pass, so the two contexts never share output.
                VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));
                string connectionString = SchemaReaderTests.NewOrdersSchema();
                // A fresh reader replaces any reader an earlier test or loop pass left in the
                // static cache, so the tables asserted below come from this run alone.
                SchemaCache.ADOSchemaReader = new SchemaReader();

                // The flag lets generation proceed.
                wizardResult result = Execute(dte, (object[])context.Clone(), delegate { StoreConnection(connectionString); },
                    new[] { "Finish" }, StringTable.TextAt470Len22() + "=True");

                Assert.Equal(wizardResult.wizardResultSuccess, result);
                // Exactly the three tables of the orders schema, in alphabetical order. Finish on
                // the first page reads the schema without creating the application's own tables.
                Assert.Equal(new[] { "active_customer", "customer", "order_line" }, SchemaCache.ADOSchemaReader.Tables.Select(table => table.TableName));
                Assert.Equal("103", SchemaCache.GlobalEntities.GetEntity("MENU", 103).GetAttribute("MenuId"));
                // The generator has begun: it keeps the project's file group.
                Assert.Equal("orders", ParamCache.GlobalWizardParams.FindCustomParam(StringTable.BlobText005()));
            }
        }

        [Fact]
        public void FinishOnTheLastPageAfterNextOnEveryPageReadsThePrimaryConnectionsSchema()
        {
            VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));
            string connectionString = SchemaReaderTests.NewOrdersSchema();
            SchemaCache.ADOSchemaReader = new SchemaReader();

            // Next on the connection page creates the application's tables and leaves Finish off.
            wizardResult result = Execute(dte, (object[])NewProject.Clone(), delegate { StoreConnection(connectionString); },
                new[] { "Next >", "Next >", "Finish" }, StringTable.TextAt470Len22() + "=True");

            // Next on every page is followed by Finish on the last one, and the run still ends in
            // success.
            Assert.Equal(wizardResult.wizardResultSuccess, result);
            // Contains is used rather than an exact list, because Next added the application's
            // tables, such as catmenu, beside the orders tables.
            Assert.Contains("catmenu", SchemaCache.ADOSchemaReader.Tables.Select(table => table.TableName));
            Assert.Contains("order_line", SchemaCache.ADOSchemaReader.Tables.Select(table => table.TableName));
        }

        [Fact]
        public void FinishEndsWithSuccessAndKeepsTheContext()
        {
            VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));

            // Custom parameters are "name=value" strings. Trace: "NameSpace=Orders.Web" is found
            // under Namespace, and "Author = Ann" yields the value without its spaces.
            wizardResult result = Execute(dte, "Finish", "NameSpace=Orders.Web", "Author = Ann");

            Assert.Equal(wizardResult.wizardResultSuccess, result);
            WizardParams wizardParams = ParamCache.GlobalWizardParams;
            // The DTE passed to Execute is kept as the very same object, not a copy.
            Assert.Same(dte, wizardParams.ApplicationObject);
            // LocalDirectory and SolutionName come from the third and sixth entries of NewProject.
            Assert.Equal("/tmp/Orders", wizardParams.FindCustomParam("LocalDirectory"));
            Assert.Equal("Orders", wizardParams.FindCustomParam("SolutionName"));
            Assert.Equal("Orders.Web", wizardParams.FindCustomParam("Namespace"));
            Assert.Equal("Ann", wizardParams.FindCustomParam("Author"));
        }

        [Fact]
        public void CancelEndsWithCancel()
        {
            VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));

            // Cancel yields the cancel result, distinct from the failure value the helper starts
            // with.
            Assert.Equal(wizardResult.wizardResultCancel, Execute(dte, "Cancel"));
        }
    }
}
