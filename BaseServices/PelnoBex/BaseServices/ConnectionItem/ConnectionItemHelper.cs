using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using System.Linq;
using App.Resources2;
using PelnoBex.BaseServices.Parameters;
using Connection = PelnoBex.BaseServices.Generator.ConnectionItem;

namespace PelnoBex.BaseServices.ConnectionItem
{
	/// <summary>
	/// The wizard's connections: one row each in the connection table of the DataSet that the
	/// connection page keeps in the wizard parameters. Each column holds the ConnectionItem
	/// property of its name; the first column, the connection's name, identifies the row.
	/// </summary>
	public static class ConnectionItemHelper
	{
		private static readonly string[] Columns = { "ConnectionName", "IsFirstConnection", "ConnectionNameDefault", "ConnectionType", "NumberOfConnectionStrings",
			"ConnectionString1", "ConnectionString2", "ConnectionString3", "ConnectionString4", "ConnectionString5", "InferSchema", "DatabaseType", "DatabaseName",
			"DelimiterStartChar", "DelimiterEndChar", "StoredProcedureStartChar", "BooleanTrueValue", "BooleanFalseValue", "SupportsStoredProcedures",
			"SupportsSequences", "SupportsAutonumber", "SupportsBooleanFields", "SupportsMultipleConnections", "SupportsAutoCommandBuilder" };

		/// <summary>
		/// Adds the connection's row to the DataSet, or replaces the row of the same name, and keeps
		/// the DataSet in the wizard parameters. A DataSet with no table gets the connection table.
		/// </summary>
		public static void SaveToDataSet(string connectionName, string connectionNameDefault, string connectionType, bool isFirstConnection, bool inferSchema,
			bool supportsStoredProcedures, bool supportsSequences, bool supportsAutonumber, bool supportsBooleanFields, bool supportsMultipleConnections,
			bool supportsAutoCommandBuilder, DataSet ds, string delimiterStartChar, string delimiterEndChar, string databaseName, string connectionString1,
			string connectionString2, string connectionString3, string connectionString4, string connectionString5, string storedProcedureStartChar,
			string booleanTrueValue, string databaseType, string booleanFalseValue)
		{
			if (ds.Tables.Count == 0)
			{
				ds.Tables.Add(NewConnectionTable());
			}
			DataTable table = ds.Tables[0];
			DataRow row = FindRow(table, connectionName);
			if (row == null)
			{
				row = table.NewRow();
				table.Rows.Add(row);
			}
			string[] connectionStrings = { connectionString1, connectionString2, connectionString3, connectionString4, connectionString5 };
			row.ItemArray = new object[] { connectionName, isFirstConnection, connectionNameDefault, connectionType, connectionStrings.Count(text => !string.IsNullOrEmpty(text)),
				connectionString1, connectionString2, connectionString3, connectionString4, connectionString5, inferSchema, databaseType, databaseName,
				delimiterStartChar, delimiterEndChar, storedProcedureStartChar, booleanTrueValue, booleanFalseValue, supportsStoredProcedures,
				supportsSequences, supportsAutonumber, supportsBooleanFields, supportsMultipleConnections, supportsAutoCommandBuilder };
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt50588Length30(), ds);
		}

		/// <summary>
		/// The DataSet of the wizard's connections, as the wizard parameters keep it; when they keep
		/// none yet, an empty one with the connection table, kept from then on.
		/// </summary>
		public static DataSet GetConnectionsDataSet()
		{
			DataSet ds = ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30()) as DataSet;
			if (ds == null)
			{
				ds = new DataSet();
				ds.Tables.Add(NewConnectionTable());
				ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt50588Length30(), ds);
			}
			return ds;
		}

		/// <summary>
		/// The connection table with no rows.
		/// </summary>
		public static DataTable NewConnectionTable()
		{
			DataTable table = new DataTable(StringTable.DecodeAt27808Length28());
			foreach (string column in Columns)
			{
				table.Columns.Add(column, typeof(Connection).GetProperty(column).PropertyType);
			}
			return table;
		}

		/// <summary>
		/// The row of the connection of that name, or null.
		/// </summary>
		public static DataRow FindRow(DataTable table, string connectionName)
		{
			return table.Rows.Cast<DataRow>().FirstOrDefault(row => Convert.ToString(row[0]) == connectionName);
		}

		/// <summary>
		/// A ConnectionItem for each row of the stored connection table.
		/// </summary>
		public static ArrayList GetConnectionItems()
		{
			ArrayList items = new ArrayList();
			DataSet ds = ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30()) as DataSet;
			if (ds == null || ds.Tables.Count == 0)
			{
				return items;
			}
			foreach (DataRow row in ds.Tables[0].Rows)
			{
				Connection item = new Connection();
				foreach (DataColumn column in row.Table.Columns)
				{
					typeof(Connection).GetProperty(column.ColumnName).SetValue(item, row.IsNull(column) ? null : row[column], null);
				}
				items.Add(item);
			}
			return items;
		}

		/// <summary>
		/// The primary connection: the first flagged IsFirstConnection, or else the first; null
		/// when there is none.
		/// </summary>
		public static Connection GetPrimaryConnectionItem()
		{
			Connection[] items = GetConnectionItems().Cast<Connection>().ToArray();
			return items.FirstOrDefault(item => item.IsFirstConnection) ?? items.FirstOrDefault();
		}

		/// <summary>
		/// The primary connection's connection string; "" when there is none.
		/// </summary>
		public static string GetPrimaryADOConnectionString()
		{
			Connection primary = GetPrimaryConnectionItem();
			return primary == null ? "" : primary.ConnectionString1 ?? "";
		}

		/// <summary>
		/// False for a string that is empty or no connection string.
		/// </summary>
		public static bool IsValidADOConnectionString(string connectionString)
		{
			try
			{
				DbConnectionStringBuilder builder = new DbConnectionStringBuilder();
				builder.ConnectionString = connectionString;
				return builder.Count > 0;
			}
			catch (ArgumentException)
			{
				return false;
			}
		}
	}
}
