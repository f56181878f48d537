using System.Data;

namespace PelnoBex.BaseServices.Orchestration
{
	/// <summary>
	/// Builds DataSets from an XML schema file and an XML data file.
	/// </summary>
	public static class XMLXSDWrapper
	{
		/// <summary>
		/// An empty DataSet with the tables and columns that the schema file defines.
		/// </summary>
		public static DataSet LoadDataSetSchemaFromXML(string schemaFilePath)
		{
			DataSet ds = new DataSet();
			ds.ReadXmlSchema(schemaFilePath);
			return ds;
		}

		/// <summary>
		/// The schema file's DataSet filled with the data file's rows.
		/// </summary>
		public static DataSet LoadDataSetFromXML(string xmlFilePath, string schemaFilePath)
		{
			DataSet ds = LoadDataSetSchemaFromXML(schemaFilePath);
			ds.ReadXml(xmlFilePath, XmlReadMode.IgnoreSchema);
			return ds;
		}
	}
}
