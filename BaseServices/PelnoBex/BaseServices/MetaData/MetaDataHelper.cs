using System.Data;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.MetaData
{
	/// <summary>
	/// Creates the generated application's menu, page-group, settings, image-upload and metadata
	/// tables in the database of a connection row, each when it is not there yet.
	/// </summary>
	public static class MetaDataHelper
	{
		/// <summary>
		/// The menu table, as the generated menu reads it and the generator's menu records fill it.
		/// </summary>
		public static DataTable NewMenuTable()
		{
			return OleDbHelper.NewTable("CatMenu", "MenuId int", "ParentMenuId", "Label", "ImageURL", "ConnectionName", "ProjectName", "Display int", "Type", "Seq int", "LinkURL", "RequiredFields", "FolderOption");
		}

		/// <summary>
		/// The page-group table: the tab pages of each group of pages.
		/// </summary>
		public static DataTable NewPageTable()
		{
			return OleDbHelper.NewTable("CatPage", "GroupName", "Description", "ParentIdFieldName", "FKField", "ProjectName", "PageURL", "RequiredFields");
		}

		/// <summary>
		/// The menu is one table whether or not the application is personalised.
		/// </summary>
		public static void CreateMenuTable(DataRow connection, bool personalisation)
		{
			OleDbHelper.CreateTables(connection, NewMenuTable());
		}

		public static void CreatePageGroupTables(DataRow connection)
		{
			OleDbHelper.CreateTables(connection, NewPageTable());
		}

		public static void CreateSettingsTable(DataRow connection)
		{
			OleDbHelper.CreateTables(connection, OleDbHelper.NewTable("CatSettings", "PersonId int", "ProjectName", "ItemsPerPage int", "HeaderTitle",
				"HeaderStyle int", "NavBarStyle int", "TabStyle int", "FooterStyle int", "HeaderColorScheme", "NavBarColorScheme", "TabColorScheme",
				"FooterColorScheme", "HeaderFontStyle", "NavBarFontStyle", "TabFontStyle", "FooterFontStyle", "TabFontColor", "RolloverTabColorScheme",
				"SelectedTabColorScheme", "BodyColor", "RowNumber int", "YearRange int", "TimeInterval int", "TruncateLimit int", "MenuTruncateLimit int",
				"TabNumberPerRow int", "DateFormat", "ImageDir", "SingleTabRow", "MenuStyle"));
		}

		/// <summary>
		/// The images that the upload page holds until their record is saved.
		/// </summary>
		public static void CreateImageUploadTable(DataRow connection)
		{
			OleDbHelper.CreateTables(connection, OleDbHelper.NewTable("CatTempImage", "CatTempImageId identity", "Image bytes"));
		}

		/// <summary>
		/// The tables and columns of the application and the attributes the metadata page edits.
		/// </summary>
		public static void CreateMetaDataTables(DataRow connection)
		{
			OleDbHelper.CreateTables(connection,
				OleDbHelper.NewTable("CATMetadataTableList", "ProjectName", "ConnectionName", "TableName", "TableType"),
				OleDbHelper.NewTable("CATMetadataTable", "ProjectName", "ConnectionName", "TableName", "AttributeName", "AttributeValue", "AttributeType", "ListItems", "DefaultValue"),
				OleDbHelper.NewTable("CATMetadataColumn", "ProjectName", "ConnectionName", "TableName", "ColumnName", "AttributeName", "OrdinalPosition int", "ColumnType",
					"AttributeValue", "AttributeType", "ListItems", "DefaultValue"),
				OleDbHelper.NewTable("CATMetadataAttribute", "AttributeName", "AttributeScope", "AttributeSequence int"));
		}
	}
}
