using System.Data;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// What the wizard holds for the generator: the schema it read, the entity store, the
	/// artifact definitions, and whether the user asked to cancel the generation.
	/// </summary>
	public static class SchemaCache
	{
		public static SchemaReader ADOSchemaReader = new SchemaReader();

		public static Entities GlobalEntities;

		public static DataSet dsArtifacts;

		public static bool HasRequestedCancel { get; set; }
	}
}
