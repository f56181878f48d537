using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Npgsql;
using PelnoBex.BaseServices.Generator;
using PelnoBex.SchemaHandler.SchemaHandlerADO;
using Xunit;

namespace App.Tests
{
    public class SchemaReaderTests
    {
        /// <summary>
        /// A new schema in the test database with two related tables, one with an identity key,
        /// and a view; the connection string that works in it.
        /// </summary>
        internal static string NewOrdersSchema()
        {
            string connectionString = Environment.GetEnvironmentVariable("PELNOBEX_TEST_DB");
            string schema = "s" + Guid.NewGuid().ToString("N");
            using (NpgsqlConnection connection = new NpgsqlConnection(connectionString))
            {
                connection.Open();
                new NpgsqlCommand("CREATE SCHEMA " + schema + "; SET search_path = " + schema + ";" +
                    "CREATE TABLE customer (customer_id integer GENERATED ALWAYS AS IDENTITY PRIMARY KEY, name varchar(40) NOT NULL, active boolean, notes text);" +
                    "CREATE TABLE order_line (order_id integer, line integer, customer_id integer REFERENCES customer, placed timestamp, amount numeric(10,2), PRIMARY KEY (order_id, line));" +
                    "CREATE VIEW active_customer AS SELECT customer_id, name FROM customer WHERE active", connection).ExecuteNonQuery();
            }
            return connectionString + ";Search Path=" + schema;
        }

        internal static SchemaReader ReadOrders(List<int> progress)
        {
            SchemaReader reader = new SchemaReader();
            reader.SchemaReadEvent += (sender, e) => progress.Add(e.PercentageComplete);
            reader.ReadSchema(new ConnectionItem { ConnectionName = "Orders", ConnectionString1 = NewOrdersSchema() });
            return reader;
        }

        [Fact]
        public void ReadsTablesViewsColumnsKeysAndRelationships()
        {
            List<int> progress = new List<int>();
            SchemaReader reader = ReadOrders(progress);

            Assert.Equal(new[] { "active_customer VIEW", "customer TABLE", "order_line TABLE" }, reader.Tables.Select(table => table.TableName + " " + table.TableType));
            Assert.Equal(new[] { 33, 66, 100 }, progress);
            ADOTable customer = reader.Tables[1];
            Assert.Equal("Orders", customer.ConnectionName);
            Assert.True(customer.HasIdentityColumn);
            Assert.Equal(new[] { "customer_id integer label", "name character varying text", "active bit checkbox", "notes text textarea" },
                customer.Columns.Select(column => column.ColumnName + " " + column.DataType + " " + column.DefaultControlType));
            Assert.Equal(40, customer.Columns[1].DefaultDisplayLength);
            Assert.False(customer.Columns[1].AllowDBNull);
            Assert.Equal("customer_id", customer.PKColumns.Single().ColumnName);

            ADOTable orderLine = reader.Tables[2];
            Assert.Equal("OrderLine", orderLine.PascalCaseName);
            Assert.False(orderLine.HasIdentityColumn);
            Assert.Equal(new[] { "order_id", "line" }, orderLine.PKColumns.Select(column => column.ColumnName));
            Assert.Equal(new[] { "DatePicker", "text" }, orderLine.Columns.Skip(3).Select(column => column.DefaultControlType));
            Assert.True(orderLine.Columns[4].IsDecimal);
            ADORelationship relationship = customer.ChildRelationships.Single();
            Assert.Same(orderLine, relationship.FKTable);
            Assert.Equal("customer_id", relationship.RelationshipColumns[0].PKColumnName);
            Assert.Equal("", relationship.RelationshipTableSequenceFormatted);
            Assert.Equal(3, reader.DataSet.Tables["Tables"].Rows.Count);
        }

        [Fact]
        public void ExecuteTemplateWritesTheTemplatesOutputForTheTable()
        {
            SchemaCache.ADOSchemaReader = ReadOrders(new List<int>());
            PelnoBex.BaseServices.Parameters.ParamCache.InitCache();
            // The template folder that the generator looks in first.
            PelnoBex.BaseServices.Parameters.ParamCache.GlobalWizardParams.AddCustomParam(App.Resources.StringTable.TextAt24334Len48(), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates"));
            string output = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".txt");
            SchemaGenerator generator = new SchemaGenerator();
            generator.Table = generator.Tables[1];

            generator.ExecuteTemplate(null, null, "", "TableTemplate.vb", output, false, false, false);

            Assert.Equal(new[] { "Table Customer of 3", "customer_id label", "name text", "active checkbox", "notes textarea" }, File.ReadAllLines(output));
        }

        [Fact]
        public void EntityStoreLookups()
        {
            Entities entities = new Entities(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Entities.xml"));

            Assert.Equal("103", entities.GetEntity("MENU", 103).GetAttribute("MenuId"));
            Assert.Equal("", entities.GetEntity("MENU", 104).GetAttribute("Missing"));
            Assert.Null(entities.GetEntity("MENU", 105));
            Assert.Null(entities.GetEntity("PAGE", 103));
            Assert.Equal(new[] { 103, 104 }, entities.GetEntityChildren("MENU", 0).Cast<EntityDomain>().Select(entity => entity.EntityId));
            Assert.Equal(2, entities.GetEntityChildrenByPath("MENU", "").Count);
            Assert.Empty(entities.GetEntityChildrenByPath("MENU", "Admin"));
            Assert.Empty(entities.GetEntityChildrenByPath("MENU", "Nowhere/Admin"));
        }
    }
}
