using System.Collections.Generic;
using System.Linq;
using App.Resources;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.Parameters;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// A table or view of the schema, with its columns, its primary key and the relationships in
	/// which it is the parent. A custom parameter the table does not hold is read from the wizard
	/// parameters of this table (its connection, schema and name).
	/// </summary>
	public class ADOTable : ADOCustomParams
	{
		public string TableName;
		public string Schema;
		public string ConnectionName;
		public string ConnectionNameDefault;

		/// <summary>
		/// TABLE or VIEW.
		/// </summary>
		public string TableType;

		public bool IsExcluded;
		public bool IsUpdatable;
		public List<ADOColumn> Columns = new List<ADOColumn>();
		public List<ADOColumn> PKColumns = new List<ADOColumn>();

		/// <summary>
		/// The relationships in which this table is the parent (the primary-key side).
		/// </summary>
		public List<ADORelationship> ChildRelationships = new List<ADORelationship>();

		public string PascalCaseName
		{
			get { return BaseGenerator.PascalCaseName(TableName); }
		}

		public bool HasIdentityColumn
		{
			get { return Columns.Any(column => column.IsAutoIncrement); }
		}

		// The layers and forms to generate for the table; each is on unless set off.
		public bool BusinessLayer { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText034(), true); } }
		public bool DataLayer { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText035(), true); } }
		public bool ListForm { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText036(), true); } }
		public bool ViewForm { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText037(), true); } }
		public bool EditForm { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText038(), true); } }
		public bool WebService { get { return FindCustomParamBooleanWithDefault(StringTable.BlobText039(), true); } }

		public override string FindCustomParamWithDefault(string key, string defaultValue)
		{
			return CustomParamExists(key) ? base.FindCustomParamWithDefault(key, defaultValue)
				: ParamCache.GlobalWizardParams.FindCustomParamWithDefault(ConnectionName, Schema, TableName, key, defaultValue);
		}
	}
}
