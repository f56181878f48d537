using System.Collections.Generic;
using PelnoBex.BaseServices.Generator;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// A foreign key, seen from its parent table: the child (FK) table and the column pairs.
	/// </summary>
	public class ADORelationship : ADOCustomParams
	{
		public string FKTableName;
		public string FKSchema;
		public ADOTable FKTable;
		public List<ADORelationshipColumn> RelationshipColumns = new List<ADORelationshipColumn>();

		/// <summary>
		/// Which of the parent's relationships to the same child this is: 1 for the first.
		/// </summary>
		public int RelationshipTableSequence;

		public string PascalCaseFKTableName
		{
			get { return BaseGenerator.PascalCaseName(FKTableName); }
		}

		/// <summary>
		/// "" for the first relationship to a child table, then "2", "3"... so that names built
		/// from the child's name stay apart.
		/// </summary>
		public string RelationshipTableSequenceFormatted
		{
			get { return RelationshipTableSequence > 1 ? RelationshipTableSequence.ToString() : ""; }
		}
	}
}
