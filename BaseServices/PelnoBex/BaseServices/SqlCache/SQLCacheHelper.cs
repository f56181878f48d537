using System.Data;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.SqlCache
{
	public static class SQLCacheHelper
	{
		/// <summary>
		/// Creates, when it is not there yet, the table in which the generated application's cache
		/// dependencies note each table's changes.
		/// </summary>
		public static void CreateSqlCacheTable(DataRow connection)
		{
			OleDbHelper.CreateTables(connection, OleDbHelper.NewTable("AspNet_SqlCacheTablesForChangeNotification", "tableName", "notificationCreated datetime", "changeId int"));
		}
	}
}
