using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Xml;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// The entity store: entities in groups, each with an id, the id of its parent (0 at the top)
	/// and attributes, read from an XML file of Entity elements (attributes Group, Id and
	/// ParentId) holding Attribute elements (attributes Name and Value).
	/// </summary>
	public class Entities
	{
		private readonly List<EntityDomain> entities = new List<EntityDomain>();

		public Entities(string path)
		{
			XmlDocument doc = new XmlDocument();
			doc.Load(path);
			foreach (XmlElement node in doc.DocumentElement.SelectNodes("Entity"))
			{
				EntityDomain entity = new EntityDomain(node.GetAttribute("Group"), int.Parse(node.GetAttribute("Id")), int.Parse(node.GetAttribute("ParentId")));
				foreach (XmlElement attribute in node.SelectNodes("Attribute"))
				{
					entity.SetAttribute(attribute.GetAttribute("Name"), attribute.GetAttribute("Value"));
				}
				entities.Add(entity);
			}
		}

		/// <summary>
		/// The entity, or null when the group has no entity of that id.
		/// </summary>
		public EntityDomain GetEntity(string group, int id)
		{
			return entities.FirstOrDefault(entity => entity.EntityGroup == group && entity.EntityId == id);
		}

		public ArrayList GetEntityChildren(string group, int parentId)
		{
			return new ArrayList(entities.Where(entity => entity.EntityGroup == group && entity.ParentEntityId == parentId).ToList());
		}

		/// <summary>
		/// The children of the entity that the path names: the Name attributes of it and of its
		/// ancestors from the top, joined by "/". The empty path names the top.
		/// </summary>
		public ArrayList GetEntityChildrenByPath(string group, string path)
		{
			int parentId = 0;
			foreach (string name in path.Split(new char[] { '/' }, System.StringSplitOptions.RemoveEmptyEntries))
			{
				EntityDomain entity = GetEntityChildren(group, parentId).Cast<EntityDomain>().FirstOrDefault(child => child.GetAttribute("Name") == name);
				if (entity == null)
				{
					return new ArrayList();
				}
				parentId = entity.EntityId;
			}
			return GetEntityChildren(group, parentId);
		}
	}
}
