/*
 * Checks the schema reader's progress reporting. StatusChanged raises SchemaReadEvent with the
 * item name and percentage, and an exception thrown by a subscriber is written to the trace log
 * instead of reaching the caller. A last test checks how a table tree node builds its text from
 * the schema and table names, and that Clone copies the names and checked state into a new node.
 */
using System;
using System.Diagnostics;
using System.IO;
using PelnoBex.BaseServices.Generate;
using PelnoBex.BaseServices.SchemaReader;
using Xunit;

namespace BaseServices.Tests
{
    public class BaseSchemaReaderTests
    {
        [Fact]
        public void StatusChangedRaisesSchemaReadEvent()
        {
            BaseSchemaReader reader = new BaseSchemaReader();
            SchemaEventArgs seen = null;
            reader.SchemaReadEvent += (sender, e) => seen = e;

            reader.StatusChanged("Customers", 40);

            Assert.Equal("Customers", seen.SchemaItem);
            Assert.Equal(40, seen.PercentageComplete);
        }

        [Fact]
        public void ThrowingHandlerIsLoggedAndDoesNotReachTheCaller()
        {
            BaseSchemaReader reader = new BaseSchemaReader();
            // A subscriber that always throws.
            reader.SchemaReadEvent += (sender, e) => { throw new InvalidOperationException("handler failed"); };
            StringWriter log = new StringWriter();
            TextWriterTraceListener listener = new TextWriterTraceListener(log);
            Trace.Listeners.Add(listener);
            try
            {
                // Must return normally; an exception escaping here would fail the test before the
                // log is checked.
                reader.StatusChanged("Orders", 10);
            }
            finally
            {
                // Removed in finally so the listener never outlives the test.
                Trace.Listeners.Remove(listener);
            }
            listener.Flush();
            Assert.Contains("handler failed", log.ToString());
        }

        [Fact]
        public void TableTreeNodeTextAndClone()
        {
            // With a schema name, the text starts with the schema and ends with the table. With an
            // empty schema, as in the next node, the text is the table name alone.
            BaseSchemaReader.ADOTableTreeNode node = new BaseSchemaReader.ADOTableTreeNode("Main", "sales", "Orders", "TABLE", true);
            BaseSchemaReader.ADOTableTreeNode plain = new BaseSchemaReader.ADOTableTreeNode("Main", "", "Orders", "TABLE", false);

            BaseSchemaReader.ADOTableTreeNode copy = (BaseSchemaReader.ADOTableTreeNode)node.Clone();

            Assert.StartsWith("sales", node.Text);
            Assert.EndsWith("Orders", node.Text);
            Assert.Equal("Orders", plain.Text);
            Assert.NotSame(node, copy);
            Assert.Equal(new[] { "Main", "sales", "Orders", "TABLE" }, new[] { copy.ConnectionName, copy.SchemaName, copy.TableName, copy.TableType });
            Assert.True(copy.Checked);
            // The copy shows the same text, so the text is rebuilt from the copied fields.
            Assert.Equal(node.Text, copy.Text);
        }
    }
}
