using System.Data;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.Resources
{
	public static class ResourcesHelper
	{
		/// <summary>
		/// Creates, each when it is not there yet, the tables of the generated application's
		/// resources: their types, the resources, their categories and the links between them.
		/// </summary>
		public static void CreateResourceTables(DataRow connection)
		{
			OleDbHelper.CreateTables(connection,
				OleDbHelper.NewTable("CatResourceType", "ResourceTypeId identity", "ResourceTypeName", "Description", "ImageLarge bytes"),
				OleDbHelper.NewTable("CatResource", "ResourceID identity", "ResourceTypeID int", "ResourceName", "ResourceText"),
				OleDbHelper.NewTable("CatResourceCategory", "ResourceCategoryID identity", "ResourceCategoryName", "ParentResourceCategoryID int"),
				OleDbHelper.NewTable("CatResourceToResource", "ResourceID int", "RelatedResourceID int", "RelatedTypeID int"));
		}
	}
}
