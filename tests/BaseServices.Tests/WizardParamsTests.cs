/*
 * Tests WizardParams and ParamCache. They cover resetting the global store, writing a store to a
 * parameter file and merging it into another store, and lookups for missing keys, defaults and
 * flags held as text.
 */
using System;
using System.Data;
using System.IO;
using PelnoBex.BaseServices.Parameters;
using Xunit;

namespace BaseServices.Tests
{
    public class WizardParamsTests
    {
        [Fact]
        public void InitCacheStartsAnEmptyStore()
        {
            // A key is set before the reset so the test can show that it is gone afterwards.
            ParamCache.GlobalWizardParams.AddCustomParam("ProjectName", "Orders");
            WizardParams before = ParamCache.GlobalWizardParams;

            ParamCache.InitCache();

            Assert.NotSame(before, ParamCache.GlobalWizardParams);
            Assert.False(ParamCache.GlobalWizardParams.CustomParamExists("ProjectName"));
            bool escalated = ParamCache.IsEscalated();
            // Calling IsEscalated twice is expected to give the same answer.
            Assert.Equal(escalated, ParamCache.IsEscalated());
        }

        [Fact]
        public void ParameterFileMergesIntoAnotherStore()
        {
            DataSet tables = new DataSet("Tables");
            tables.Tables.Add("Excluded").Columns.Add("TableName");
            tables.Tables[0].Rows.Add("Customers");
            WizardParams written = new WizardParams();
            written.AddCustomParam("Namespace", "  Orders.Web ");
            written.AddCustomParam("CreateMenu", true);
            written.AddCustomParam("ExcludedTables", tables);
            // A plain object is added, and the test expects it not to survive the file round trip.
            written.AddCustomParam("Application", new object());
            string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".psc");
            written.SerializeParameters(file);

            WizardParams read = new WizardParams();
            // This key differs only in case from the written "Namespace", and the lookup below
            // uses "NAMESPACE". Keys are matched without regard to case, and the file's value
            // replaces the existing one.
            read.AddCustomParam("NameSpace", "Old");
            read.AddCustomParam("Author", "Ann");
            read.DeserializeParametersWithMerge(file);

            // Leading and trailing spaces in the value are kept.
            Assert.Equal("  Orders.Web ", read.FindCustomParam("NAMESPACE"));
            Assert.Equal("Ann", read.FindCustomParam("Author"));
            Assert.Equal(true, read.FindCustomParamObject("CreateMenu"));
            DataSet readTables = (DataSet)read.FindCustomParamObject("ExcludedTables");
            Assert.Equal("Customers", readTables.Tables["Excluded"].Rows[0]["TableName"]);
            Assert.False(read.CustomParamExists("Application"));
            // Excluded tables are matched against the TableName column without regard to case.
            Assert.True(read.FindExcludedTable("customers"));
            Assert.False(read.FindExcludedTable("Orders"));
        }

        [Fact]
        public void MissingKeysDefaultsAndBadFlags()
        {
            WizardParams store = new WizardParams();
            store.AddCustomParam("Flag", "yes");
            store.AddCustomParam("Set", " True ");
            store.AddCustomParam("Conn", "dbo", "Orders", "ListForm", false);

            Assert.Equal("", store.FindCustomParam("Missing"));
            Assert.Null(store.FindCustomParamObject("Missing"));
            Assert.Equal("dflt", store.FindCustomParamWithDefault("Missing", "dflt"));
            Assert.True(store.FindCustomParamBooleanWithDefault("Missing", true));
            // "yes" is not read as a boolean, so the given default comes back either way.
            Assert.True(store.FindCustomParamBooleanWithDefault("Flag", true));
            Assert.False(store.FindCustomParamBooleanWithDefault("Flag", false));
            // " True " is read as true despite its spaces.
            Assert.True(store.FindCustomParamBooleanWithDefault("Set", false));
            // The five-argument overload does not make "ListForm" a key of its own.
            Assert.False(store.CustomParamExists("ListForm"));
            Assert.Null(store.LoadMustGenerateTables());
        }
    }
}
