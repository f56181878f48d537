using System.Collections.Generic;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// The tables and views of a schema, in the order they were read.
	/// </summary>
	public class ADOTables : List<ADOTable>
	{
	}
}
