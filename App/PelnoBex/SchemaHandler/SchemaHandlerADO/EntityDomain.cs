using System;
using System.Collections.Generic;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// One entity of the store: its group, id, parent's id and attributes by name.
	/// </summary>
	public class EntityDomain
	{
		private readonly Dictionary<string, string> attributes = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

		public EntityDomain(string entityGroup, int entityId, int parentEntityId)
		{
			EntityGroup = entityGroup;
			EntityId = entityId;
			ParentEntityId = parentEntityId;
		}

		public string EntityGroup { get; private set; }

		public int EntityId { get; private set; }

		public int ParentEntityId { get; private set; }

		/// <summary>
		/// The attribute's value, or "" when the entity has none of that name.
		/// </summary>
		public string GetAttribute(string name)
		{
			string value;
			return attributes.TryGetValue(name, out value) ? value : "";
		}

		/// <summary>
		/// False when the attribute is missing or no flag.
		/// </summary>
		public bool GetAttributeBoolean(string name)
		{
			bool value;
			return bool.TryParse(GetAttribute(name), out value) && value;
		}

		public void SetAttribute(string name, string value)
		{
			attributes[name] = value;
		}
	}
}
