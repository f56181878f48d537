/*
 * Turns the information schema of a connection's current schema into the object model the
 * generator reads. ReadSchema runs the four Queries in order and keeps each result as a named
 * table of DataSet. It then builds one ADOTable per row of Tables, filling its columns through
 * NewColumn and its key from PrimaryKeys. Last, it groups the Relationships rows into
 * ADORelationship objects hung on each parent table. Both public fields are replaced rather than
 * cleared on each call, so a caller holding an earlier ADOTables keeps the old objects. Columns
 * must be built before keys, and all tables before relationships, because each later step looks up
 * objects an earlier step made.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.SchemaReader;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// Reads the tables and views of a connection's current schema, with their columns, primary
	/// keys and foreign keys, from the database's information schema. DataSet holds what was read
	/// (the tables Tables, Columns, PrimaryKeys and Relationships); Tables holds it as ADOTable
	/// objects. Each table read is reported through StatusChanged.
	/// </summary>
	public class SchemaReader : BaseSchemaReader
	{
		public ADOTables Tables = new ADOTables();

		public DataSet DataSet = new DataSet();

		// The database's flag, binary and date-time types under the names the templates know.
		private static readonly Dictionary<string, string> TypeNames = new Dictionary<string, string>
		{
			{ "boolean", "bit" }, { "bytea", "image" }, { "date", "datetime" },
			{ "timestamp without time zone", "datetime" }, { "timestamp with time zone", "datetime" }
		};

		/// <summary>
		/// These and IntegerTypes are matched against the raw data_type before any renaming, so a
		/// real column is marked decimal, and IsNumeric holds for both lists.
		/// </summary>
		private static readonly string[] DecimalTypes = { "numeric", "decimal", "real", "double precision", "money" };
		private static readonly string[] IntegerTypes = { "smallint", "integer", "bigint" };

		/// <summary>
		/// Entry i pairs with entry i of TableNames. The ORDER BY clauses fix the order of columns
		/// within a table and the order of key and relationship rows, and ReadSchema depends on
		/// both.
		/// </summary>
		private static readonly string[] Queries =
		{
			"SELECT table_schema, table_name, table_type FROM information_schema.tables WHERE table_schema = current_schema() ORDER BY table_name",
			"SELECT table_name, column_name, data_type, is_nullable, is_identity, column_default, is_updatable, character_maximum_length " +
				"FROM information_schema.columns WHERE table_schema = current_schema() ORDER BY table_name, ordinal_position",
			"SELECT k.table_name, k.column_name FROM information_schema.table_constraints c JOIN information_schema.key_column_usage k " +
				"ON k.constraint_schema = c.constraint_schema AND k.constraint_name = c.constraint_name " +
				"WHERE c.constraint_type = 'PRIMARY KEY' AND c.table_schema = current_schema() ORDER BY k.table_name, k.ordinal_position",
			"SELECT r.constraint_name, pk.table_name AS pk_table, pk.column_name AS pk_column, fk.table_schema AS fk_schema, fk.table_name AS fk_table " +
				"FROM information_schema.referential_constraints r " +
				"JOIN information_schema.key_column_usage fk ON fk.constraint_schema = r.constraint_schema AND fk.constraint_name = r.constraint_name " +
				"JOIN information_schema.key_column_usage pk ON pk.constraint_schema = r.unique_constraint_schema AND pk.constraint_name = r.unique_constraint_name " +
				"AND pk.ordinal_position = fk.position_in_unique_constraint " +
				"WHERE r.constraint_schema = current_schema() ORDER BY pk.table_name, fk.table_name, r.constraint_name, fk.ordinal_position"
		};

		private static readonly string[] TableNames = { "Tables", "Columns", "PrimaryKeys", "Relationships" };

		public void ReadSchema(ConnectionItem connection)
		{
			// A fresh DataSet on each call keeps a second call from adding a second table named
			// Tables, which Tables.Add would reject.
			DataSet = new DataSet();
			for (int i = 0; i < Queries.Length; i++)
			{
				DataTable read = OleDbHelper.ExecuteDataset(connection.ConnectionString1, CommandType.Text, Queries[i]).Tables[0];
				read.TableName = TableNames[i];
				// A DataTable can belong to only one DataSet at a time, so it is detached from the
				// helper's DataSet before being added here; without this the Add throws.
				read.DataSet.Tables.Remove(read);
				DataSet.Tables.Add(read);
			}

			Tables = new ADOTables();
			DataRow[] tableRows = DataSet.Tables["Tables"].Select();
			foreach (DataRow row in tableRows)
			{
				ADOTable table = new ADOTable();
				table.TableName = (string)row["table_name"];
				table.Schema = (string)row["table_schema"];
				table.ConnectionName = connection.ConnectionName;
				table.ConnectionNameDefault = connection.ConnectionNameDefault;
				// Any table_type other than VIEW, such as BASE TABLE, counts as a table, and only
				// tables are updatable.
				table.TableType = (string)row["table_type"] == "VIEW" ? "VIEW" : "TABLE";
				table.IsUpdatable = table.TableType == "TABLE";
				foreach (DataRow columnRow in Rows("Columns", table.TableName))
				{
					table.Columns.Add(NewColumn(columnRow));
				}
				foreach (DataRow keyRow in Rows("PrimaryKeys", table.TableName))
				{
					// Each key column must be among the columns just added, and First throws
					// InvalidOperationException when a name matches none.
					ADOColumn key = table.Columns.First(column => column.ColumnName == (string)keyRow["column_name"]);
					key.IsPrimaryKeyColumn = true;
					table.PKColumns.Add(key);
				}
				Tables.Add(table);
				// Percent of table rows done, in integer arithmetic: with 3 tables it reports 33,
				// 66, then 100. Inside the loop tableRows.Length is at least 1, so it never
				// divides by zero.
				StatusChanged(table.TableName, Tables.Count * 100 / tableRows.Length);
			}

			// The key is child table plus constraint name, which collects the rows of one foreign
			// key. Groups come out in the order of their first row, sorted by parent, child and
			// constraint name, and rows keep fk.ordinal_position order within a group.
			foreach (IGrouping<string, DataRow> foreignKey in DataSet.Tables["Relationships"].Rows.Cast<DataRow>().GroupBy(row => row["fk_table"] + "." + row["constraint_name"]))
			{
				DataRow first = foreignKey.First();
				// The parent and, below, the child must both be among the tables read, or First
				// throws.
				ADOTable parent = Tables.First(table => table.TableName == (string)first["pk_table"]);
				ADORelationship relationship = new ADORelationship();
				relationship.FKTableName = (string)first["fk_table"];
				relationship.FKSchema = (string)first["fk_schema"];
				relationship.FKTable = Tables.First(table => table.TableName == relationship.FKTableName);
				// Counts the parent's earlier relationships to the same child. Two keys from one
				// child to one parent get 1 and 2, formatted as "" and "2".
				relationship.RelationshipTableSequence = parent.ChildRelationships.Count(child => child.FKTableName == relationship.FKTableName) + 1;
				foreach (DataRow row in foreignKey)
				{
					ADORelationshipColumn pair = new ADORelationshipColumn();
					pair.PKColumnName = (string)row["pk_column"];
					relationship.RelationshipColumns.Add(pair);
				}
				parent.ChildRelationships.Add(relationship);
			}
		}

		private IEnumerable<DataRow> Rows(string tableName, string ofTable)
		{
			return DataSet.Tables[tableName].Rows.Cast<DataRow>().Where(row => (string)row["table_name"] == ofTable);
		}

		private static ADOColumn NewColumn(DataRow row)
		{
			ADOColumn column = new ADOColumn();
			string type = (string)row["data_type"];
			column.ColumnName = (string)row["column_name"];
			// For example, "timestamp with time zone" becomes datetime, while "character varying"
			// has no entry and is kept in lower case.
			column.DataType = TypeNames.ContainsKey(type) ? TypeNames[type] : type.ToLowerInvariant();
			column.AllowDBNull = (string)row["is_nullable"] == "YES";
			// Convert.ToString turns a DBNull default into "", so only identity columns and
			// defaults starting with nextval( count as assigned by the database.
			column.IsAutoIncrement = (string)row["is_identity"] == "YES" || Convert.ToString(row["column_default"]).StartsWith("nextval(");
			column.IsDecimal = DecimalTypes.Contains(type);
			column.IsNumeric = column.IsDecimal || IntegerTypes.Contains(type);
			column.Updatable = (string)row["is_updatable"] == "YES" && !column.IsAutoIncrement;
			// The length is null for types with no character length. An integer column gets 0,
			// which ADOColumn shows as a text control 10 wide, while varchar(300) gets 300 and a
			// textarea.
			column.MaxLength = row.IsNull("character_maximum_length") ? 0 : Convert.ToInt32(row["character_maximum_length"]);
			return column;
		}
	}
}
