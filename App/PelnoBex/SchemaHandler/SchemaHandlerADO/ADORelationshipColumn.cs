namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// A column pair of a relationship, by the parent's key column.
	/// </summary>
	public class ADORelationshipColumn
	{
		public string PKColumnName;
	}
}
