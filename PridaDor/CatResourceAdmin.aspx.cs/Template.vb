' Generates the C# code-behind for a resource administration web page through a SchemaGenerator,
' and registers that page's menu entry and tab pages with the same generator. GenerateCode first
' calls AddMenuRecord and AddResourceAdminTabPages, then streams the generated file line by line,
' so the order of Write and WriteLine calls is exactly the order of lines in the output. The
' generated page shows a category tree and a resource type grid. The Parameters values read here
' are UserName, ADONETDatabaseClient, SystemDescription and NameSpace. NameSpace appears in the
' emitted namespace, in the emitted state keys and in every page record.
Imports PelnoBex.SchemaHandler.SchemaHandlerADO
Imports PelnoBex.BaseServices

Public Class Template

    ''' <summary>
    ''' Writes one complete C# source file to Generator, starting with a header comment block, then
    ''' the using directives, then one namespace holding one partial page class. Every emitted brace
    ''' must stay balanced by hand, because nothing checks the text before it is written.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)

        Dim strDbType As String

        Dim strUser As String

        ' Appending 20 spaces and keeping the first 20 characters gives a fixed-width field for
        ' the "By" column of the history table. A 3-character user name becomes the name plus 17
        ' spaces, and a 25-character name is cut to its first 20 characters.
        strUser = Generator.Parameters("UserName") & "                    "
        strUser = strUser.Substring(0, 20)

        ' Add View NEw Screens to the menu system
        AddMenuRecord(Generator, "Maintain Resources", "~/CatResourcesAdmin/CatResourceAdmin.aspx")

        ' Add the Tab Pages
        AddResourceAdminTabPages(Generator)

        strDbType = Generator.Parameters("ADONETDatabaseClient")
        If strDbType = "SqlClient" Then
            strDbType = "Sql"
        End If
        If strDbType = "SqlServerCe" Then strDbType = "SqlCe"

        Generator.WriteLine("// ===============================================================================")
        Generator.WriteLine("// Class Name:   CatResourceAdmin")
        Generator.WriteLine("//")
        Generator.Write("// Project Name: ")
        Generator.Write(Generator.Parameters("SystemDescription"))
        Generator.WriteLine("")
        Generator.WriteLine("//")
        Generator.WriteLine("// Description:  Webform that allows editing of resources")
        Generator.WriteLine("// ===============================================================================")
        Generator.WriteLine("//")
        ' These column headings line up with the history row written next, so any change to the
        ' widths below must be matched here.
        Generator.WriteLine("// Date         Build#  By                   Modifications")
        Generator.WriteLine("// ===============================================================================")
        
        ' Writes the history row as "// ", then the date in dd-MMM-yyyy form (11 characters, month
        ' abbreviation from the current culture), then 10 spaces, then the 20-character user
        ' field, then the note.
        Generator.Write("// ")
        Generator.Write(Date.Today.ToString("dd-MMM-yyyy"))
        Generator.Write("          ")
        Generator.Write(strUser)
        Generator.WriteLine(" Initial release")
        Generator.WriteLine("//")

        Generator.WriteLine("// ===============================================================================")

        ' The emitted class relies on these namespaces for DataSet, TreeNode, DataGrid and the
        ' Enterprise Library Database and DatabaseFactory types. The helpers Settings, GridUI,
        ' StateEngine, StringHandling and CatResources are used without qualification and must
        ' resolve through them.
        Generator.WriteLine("using System;")
        Generator.WriteLine("using System.Collections;")
        Generator.WriteLine("using System.ComponentModel;")
        Generator.WriteLine("using System.Data;")
        Generator.WriteLine("using Microsoft.Practices.EnterpriseLibrary.Data;")
        Generator.WriteLine("using Microsoft.Practices.EnterpriseLibrary.Data.Sql;")
        Generator.WriteLine("using System.Data.Common;")
        Generator.WriteLine("using System.Drawing;")
        Generator.WriteLine("using System.Web;")
        Generator.WriteLine("using System.Web.SessionState;")
        Generator.WriteLine("using System.Web.UI;")
        Generator.WriteLine("using System.Web.UI.WebControls;")
        Generator.WriteLine("using System.Web.UI.HtmlControls;")
        Generator.WriteLine("using Catalytic.Framework;")
        Generator.WriteLine("")

        ' Nothing is written after the parameter value, so the opening brace lands on its own line
        ' via the empty WriteLine.
        Generator.Write("namespace ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.WriteLine("")
        Generator.WriteLine("{")
        Generator.WriteLine("	/// <summary>")
        Generator.WriteLine("	/// Summary description for CatResourceAdmin.")
        Generator.WriteLine("	/// </summary>")
        ' The class is partial because the emitted code uses controls such as tvwCategories,
        ' grdTypes, PageGroupTabs1 and lblSystemError but never declares them, so another part of
        ' the class has to declare them.
        Generator.WriteLine("	public partial class CatResourceAdmin : System.Web.UI.Page")
        Generator.WriteLine("	{")


        Generator.WriteLine("		#region Page Setup Code")
        ' Add page_Load event here
        Generator.WriteLine("		private void Page_Load(object sender, System.EventArgs e)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			// setup colors for tree")
        Generator.WriteLine("			tvwCategories.SelectedNodeStyle.BackColor = StringHandling.StringToColor(Settings.NavBodyColor);")
        Generator.WriteLine("			tvwCategories.HoverNodeStyle.BackColor = StringHandling.StringToColor(Settings.NavBodyColor);")
        Generator.WriteLine("			tvwCategories.NodeStyle.BackColor = StringHandling.StringToColor(Settings.NavBodyColor);")
        Generator.WriteLine("")
        Generator.WriteLine("			// Reset the State Engine Values")
        Generator.WriteLine("			StateEngine objStateEngine = Settings.SessionStateEngine;")
        ' VB doubled quotes emit a C# string literal. With NameSpace "MyApp" the key becomes
        ' "MyApp.dbo.CatResource.ResourceId". The key suffixes match the strPKField values used in
        ' AddResourceAdminTabPages, and the engine is assigned back to Settings once both keys are
        ' removed.
        Generator.WriteLine("			objStateEngine.Remove(""" & Generator.Parameters("NameSpace") & ".dbo.CatResource.ResourceId"");")
        Generator.WriteLine("			objStateEngine.Remove(""" & Generator.Parameters("NameSpace") & ".dbo.CatResourceType.ResourceTypeId"");")
        Generator.WriteLine("			Settings.SessionStateEngine = objStateEngine;")
        Generator.WriteLine("")
        Generator.WriteLine("			PageGroupTabs1.TabText = ""Maintain Resources"";")
        ' The PG query value selects the tab group. When it is missing or empty, the group falls
        ' back to "CatResources", which is the group registered at the end of
        ' AddResourceAdminTabPages and the value the admin URLs there pass as PG.
        Generator.WriteLine("			if (Request[""PG""] != null && Request[""PG""].ToString().Length != 0)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				PageGroupTabs1.GroupName = Request[""PG""].ToString();")
        Generator.WriteLine("			}")
        Generator.WriteLine("			else")
        Generator.WriteLine("			{")
        Generator.WriteLine("				PageGroupTabs1.GroupName = ""CatResources"";")
        Generator.WriteLine("			}")
        ' The tree is rebuilt only when IsPostBack is false, while LoadResourceTypes below is
        ' called on postbacks too, so the grid is rebound on every request.
        Generator.WriteLine("			if (!IsPostBack)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				// Will be true on initial page load")
        Generator.WriteLine("				LoadCategories();			")
        Generator.WriteLine("			}")
        Generator.WriteLine("			LoadResourceTypes();")
        Generator.WriteLine("		}")
        Generator.WriteLine("		#endregion")

        ' Start the Form Designer Code Section
        Generator.WriteLine("")
        Generator.WriteLine("		#region Web Form Designer generated code")
        ' InitializeComponent is called before base.OnInit, so the grid handlers and the Load
        ' handler are attached before the page raises Load.
        Generator.WriteLine("		override protected void OnInit(EventArgs e)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			//")
        Generator.WriteLine("			// CODEGEN: This call is required by the ASP.NET Web Form Designer.")
        Generator.WriteLine("			//")
        Generator.WriteLine("			InitializeComponent();")
        Generator.WriteLine("			base.OnInit(e);")
        Generator.WriteLine("		}")
        Generator.WriteLine("		")
        Generator.WriteLine("		/// <summary>")
        Generator.WriteLine("		/// Required method for Designer support - do not modify")
        Generator.WriteLine("		/// the contents of this method with the code editor.")
        Generator.WriteLine("		/// </summary>")
        Generator.WriteLine("		private void InitializeComponent()")
        Generator.WriteLine("		{")
        Generator.WriteLine("			this.grdTypes.ItemCreated += new DataGridItemEventHandler(grdTypes_ItemCreated);")
        Generator.WriteLine("			this.grdTypes.ItemCommand += new DataGridCommandEventHandler(grdTypes_ItemCommand);")
        Generator.WriteLine("			this.grdTypes.ItemDataBound += new DataGridItemEventHandler(grdTypes_ItemDataBound);")
        Generator.WriteLine("			this.Load += new System.EventHandler(this.Page_Load);")
        Generator.WriteLine("		}")
        Generator.WriteLine("		#endregion")
        Generator.WriteLine("")

        Generator.WriteLine("		#region Grid Event Code")
        ' For data rows, turns the whole row into an edit link for its ResourceTypeId, URL-encoded
        ' into the query string. For the header row, shows the add image button if the template
        ' contains one. Any exception is appended to lblSystemError instead of being rethrown, so
        ' a bad row does not stop the page.
        Generator.WriteLine("		void grdTypes_ItemDataBound(object sender, DataGridItemEventArgs e)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			// Get truncate limit from config")
        Generator.WriteLine("			int TruncateLimit = Settings.TruncateLimit;")
        Generator.WriteLine("")
        Generator.WriteLine("			try")
        Generator.WriteLine("			{")
        Generator.WriteLine("				System.Web.UI.WebControls.ImageButton AddButton;")
        Generator.WriteLine("				switch (e.Item.ItemType)")
        Generator.WriteLine("				{")
        Generator.WriteLine("					case ListItemType.Item:")
        Generator.WriteLine("					case ListItemType.AlternatingItem:")
        Generator.WriteLine("						DataRow thisRow = ((DataRowView)e.Item.DataItem).Row;		")
        Generator.WriteLine("						// set row up for editing")
        Generator.WriteLine("						GridUI.SetRowEdit(e, ""CatResourceTypeEdit.aspx?ResourceTypeID="" + Catalytic.Framework.StringHandling.EncodeUrl(thisRow[""ResourceTypeId""].ToString()));")

        Generator.WriteLine("						break;")
        Generator.WriteLine("					case ListItemType.Header:")
        Generator.WriteLine("						// disable header row - if required")
        Generator.WriteLine("						GridUI.DisableHeaderRow(grdTypes, e);")
        ' FindControl is checked for null and for the ImageButton type before the cast, so grid
        ' templates without this button are ignored.
        Generator.WriteLine("						if (e.Item.FindControl(""grdTypesAddButton"") != null && e.Item.FindControl(""grdTypesAddButton"") is ImageButton)")
        Generator.WriteLine("						{")
        Generator.WriteLine("							AddButton = ((ImageButton)e.Item.FindControl(""grdTypesAddButton""));")
        Generator.WriteLine("							if (AddButton != null)")
        Generator.WriteLine("							{")
        Generator.WriteLine("								AddButton.Visible = true;")
        Generator.WriteLine("								AddButton.ImageUrl = Settings.GetImageDirForUserControl() + ""/miniadd.gif"";")
        Generator.WriteLine("							}")
        Generator.WriteLine("						}")
        Generator.WriteLine("						break;")
        Generator.WriteLine("				}")
        Generator.WriteLine("			}")
        Generator.WriteLine("			catch (Exception ex)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				lblSystemError.Text += ex.Message.ToString() + ""<br>"";")
        Generator.WriteLine("			}")
        Generator.WriteLine("		}")
        Generator.WriteLine("")
        ' Only the "Add" command is handled. It opens the edit page with no ResourceTypeID, unlike
        ' the row links set in ItemDataBound, which always carry one.
        Generator.WriteLine("		void grdTypes_ItemCommand(object source, DataGridCommandEventArgs e)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			if (e.CommandName == ""Add"")")
        Generator.WriteLine("			{")
        Generator.WriteLine("				Response.Redirect(""CatResourceTypeEdit.aspx"");")
        Generator.WriteLine("			}")
        Generator.WriteLine("		}")
        Generator.WriteLine("")
        Generator.WriteLine("		/// <summary>")
        Generator.WriteLine("		/// Fires when an item in the results grid is created")
        Generator.WriteLine("		/// </summary>")
        Generator.WriteLine("		/// <param name=""sender"">The sender of the event</param>")
        Generator.WriteLine("		/// <param name=""e"">Event arguments</param>")
        ' Runs for every grid item, header and footer included, before data binding. The record
        ' count label is only added here, and its text is filled in later.
        Generator.WriteLine("		void grdTypes_ItemCreated(object sender, DataGridItemEventArgs e)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			// apply rollover style")
        Generator.WriteLine("			GridUI.SetRowHover(e);")
        Generator.WriteLine("")
        Generator.WriteLine("			// set sort link tooltips")
        Generator.WriteLine("			GridUI.SetHeaderToolTip(grdTypes, e);")
        Generator.WriteLine("")
        Generator.WriteLine("			// add record count label to bottom of grid - gets set during prerender event")
        Generator.WriteLine("			GridUI.AddRecordCountLabel(grdTypes, e);")
        Generator.WriteLine("		}")
        Generator.WriteLine("		#endregion")
        Generator.WriteLine("")

        Generator.WriteLine("		#region Record Population Code")
        ' Uses the default database from DatabaseFactory and binds every resource type sorted by
        ' ResourceTypeName. The grid is bound only when the query returns a DataSet.
        Generator.WriteLine("		private void LoadResourceTypes()")
        Generator.WriteLine("		{")
        Generator.WriteLine("			Database db = DatabaseFactory.CreateDatabase();")
        Generator.WriteLine("			DataSet ds = db.ExecuteDataSet(CommandType.Text, ""SELECT * FROM CATResourceType ORDER BY ResourceTypeName"");")
        Generator.WriteLine("			if (ds != null)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				grdTypes.DataSource = ds;")
        Generator.WriteLine("				grdTypes.DataBind();")
        Generator.WriteLine("			}")
        Generator.WriteLine("		}")
        Generator.WriteLine("")
        ' Builds the top level of the tree by asking for categories with parent "0" and an empty
        ' resource type. For each category it creates a bold node, fills its subcategories through
        ' the recursive overload first, and then adds its resources as links. Under category A
        ' with subcategory B and resource R, the children appear in the order B (with B's own
        ' subtree) and then R.
        Generator.WriteLine("		private void LoadCategories()")
        Generator.WriteLine("		{")
        Generator.WriteLine("			tvwCategories.Nodes.Clear();")
        Generator.WriteLine("")
        Generator.WriteLine("			//Populate category tree:")
        Generator.WriteLine("			DataSet ds = CatResources.GetCategories(""ConnectionString"", ""0"", """");")
        Generator.WriteLine("			DataSet dsRes;")
        Generator.WriteLine("			TreeNode nRes;")
        Generator.WriteLine("			TreeNode nNew;")
        Generator.WriteLine("			foreach (DataRow dr in ds.Tables[0].Rows)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				nNew = new TreeNode();")
        ' Category names are HTML-encoded because the node Text is wrapped in markup.
        Generator.WriteLine("				nNew.Text = ""<b>"" + HttpUtility.HtmlEncode(dr[""ResourceCategoryName""].ToString()) + ""</b>"";")
        Generator.WriteLine("")
        Generator.WriteLine("				LoadCategories(nNew, dr[""ResourceCategoryID""].ToString(), """");")
        Generator.WriteLine("")
        Generator.WriteLine("				//Load resources in this category:")
        Generator.WriteLine("				dsRes = CatResources.GetResourcesInCategory(""ConnectionString"", dr[""ResourceCategoryID""].ToString(), """");")
        Generator.WriteLine("				foreach (DataRow drRes in dsRes.Tables[0].Rows)")
        Generator.WriteLine("				{")
        Generator.WriteLine("					nRes = new TreeNode();")
        ' The resource id is URL-encoded for the query string and then HTML-encoded because it
        ' sits inside an href attribute. The resource name is HTML-encoded as link text.
        Generator.WriteLine("					nRes.Text = ""<a href='CatResourceEdit.aspx?ResourceID="" + HttpUtility.HtmlEncode(Catalytic.Framework.StringHandling.EncodeUrl(drRes[""ResourceID""].ToString())) + ""'>"" + HttpUtility.HtmlEncode(drRes[""ResourceName""].ToString()) + ""</a>"";")
        Generator.WriteLine("					nNew.ChildNodes.Add(nRes);")
        Generator.WriteLine("				}")
        Generator.WriteLine("")
        Generator.WriteLine("				tvwCategories.Nodes.Add(nNew);")
        Generator.WriteLine("			}")
        Generator.WriteLine("")
        Generator.WriteLine("		}")
        Generator.WriteLine("")
        ' Adds every child category of ParentResourceCategoryID under node n, recursing into each
        ' child before adding that child's resources. The recursion stops at a category whose
        ' GetCategories result has no rows. ResourceTypeID is passed down unchanged to each deeper
        ' category lookup.
        Generator.WriteLine("		private void LoadCategories(TreeNode n, string ParentResourceCategoryID, string ResourceTypeID)")
        Generator.WriteLine("		{")
        Generator.WriteLine("			DataSet ds = CatResources.GetCategories(""ConnectionString"", ParentResourceCategoryID, ResourceTypeID);")
        Generator.WriteLine("			DataSet dsRes;")
        Generator.WriteLine("			TreeNode nRes;")
        Generator.WriteLine("			TreeNode nNew;")
        Generator.WriteLine("			foreach (DataRow dr in ds.Tables[0].Rows)")
        Generator.WriteLine("			{")
        Generator.WriteLine("				nNew = new TreeNode();")
        Generator.WriteLine("				nNew.Text = ""<b>"" + HttpUtility.HtmlEncode(dr[""ResourceCategoryName""].ToString()) + ""</b>"";")
        Generator.WriteLine("				LoadCategories(nNew, dr[""ResourceCategoryID""].ToString(), ResourceTypeID);")
        Generator.WriteLine("")
        Generator.WriteLine("				//Load resources in this category:")
        Generator.WriteLine("				dsRes = CatResources.GetResourcesInCategory(""ConnectionString"", dr[""ResourceCategoryID""].ToString(), """");")
        Generator.WriteLine("				foreach (DataRow drRes in dsRes.Tables[0].Rows)")
        Generator.WriteLine("				{")
        Generator.WriteLine("					nRes = new TreeNode();")
        Generator.WriteLine("					nRes.Text = ""<a href='CatResourceEdit.aspx?ResourceID="" + HttpUtility.HtmlEncode(Catalytic.Framework.StringHandling.EncodeUrl(drRes[""ResourceID""].ToString())) + ""'>"" + HttpUtility.HtmlEncode(drRes[""ResourceName""].ToString()) + ""</a>"";")
        Generator.WriteLine("					nNew.ChildNodes.Add(nRes);")
        Generator.WriteLine("				}")
        Generator.WriteLine("")
        ' The child node is attached to its parent only after its whole subtree and its resources
        ' have been built.
        Generator.WriteLine("				n.ChildNodes.Add(nNew);")
        Generator.WriteLine("			}")
        Generator.WriteLine("		}")
        Generator.WriteLine("		#endregion")


        ' These close the class and namespace braces opened after the namespace and class
        ' declarations.
        Generator.WriteLine("	}")
        Generator.WriteLine("}")
    End Sub

    ''' <summary>
    ''' Looks up the global MENU entity with id 103 and uses its MenuId attribute as the menu id
    ''' passed to Generator.AddMenuRecord. The new item gets the file icon and PageName as its
    ''' target. If the entity is not found, nothing is added. Any exception is swallowed, so a
    ''' failed menu registration never stops GenerateCode.
    ''' </summary>
    Public Sub AddMenuRecord(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator, ByVal Description As String, ByVal PageName As String)

        ' Get the pk field
        Try
            Dim objEntity As EntityDomain
            Dim strID As String
            objEntity = Generator.GlobalEntities.GetEntity("MENU", 103)
            If Not objEntity Is Nothing Then
                strID = objEntity.GetAttribute("MenuId")
                Generator.AddMenuRecord(strID, Description, "treeview\File32.gif", True, PageName, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Registers tab pages in three groups. CatResourceType pages are keyed on
    ''' dbo.CatResourceType.ResourceTypeId. CatResource pages and CatResources pages are keyed on
    ''' dbo.CatResource.ResourceId. Each group includes a "Resource Admin" tab that links back to
    ''' this page with PG=CatResources.
    ''' </summary>
    Public Sub AddResourceAdminTabPages(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
        ' First set of pages (PKs : ResourceTypeId)
        Dim strPKField As String
        ' strPKField is passed as the parent id field name of each page record that follows, until
        ' it is reassigned.
        strPKField = "dbo.CatResourceType.ResourceTypeId"

        ' Manage Resource Type
        AddPageRecord(Generator, "CatResourceType", "Manage Resource Type", "ResourceTypeID", "CatResourceTypeEdit.aspx", strPKField)

        ' Resources handled by ResourceType
        AddPageRecord(Generator, "CatResourceType", "Resources", "ResourceTypeID", "CatResourcesForTypeList.aspx?PG=CatResourceType", strPKField)

        ' Resource Admin
        AddPageRecord(Generator, "CatResourceType", "Resource Admin", "ResourceTypeID", "CatResourceAdmin.aspx?PG=CatResources", strPKField)

        ' Next set of pages (PKs : ResourceId)
        strPKField = "dbo.CatResource.ResourceId"

        ' Maintain Page
        AddPageRecord(Generator, "CatResource", "Maintain Resource", "ResourceID", "CatResourceEdit.aspx", strPKField)

        ' Resource Attribute Edit
        AddPageRecord(Generator, "CatResource", "Attributes", "ResourceID", "CatResourceAttributeEdit.aspx?PG=CatResource", strPKField)

        ' Categories this resource can be tagged in
        AddPageRecord(Generator, "CatResource", "Categories", "ResourceID", "CatResourceCategoryEdit.aspx?PG=CatResource", strPKField)

        ' Related Resources
        AddPageRecord(Generator, "CatResource", "Related Resources", "ResourceID", "CatResourceRelatedResourceEdit.aspx?PG=CatResource", strPKField)

        ' Resource Admin
        AddPageRecord(Generator, "CatResource", "Resource Admin", "ResourceID", "CatResourceAdmin.Aspx?PG=CatResources", strPKField)

        ' The CatResources group is the default tab group chosen by the generated Page_Load when
        ' PG is absent, so these two records are the tabs shown on a plain visit to the admin
        ' page.
        strPKField = "dbo.CatResource.ResourceId"
        AddPageRecord(Generator, "CatResources", "Resource Admin", "ResourceID", "CatResourceAdmin.Aspx?PG=CatResources", strPKField)
        AddPageRecord(Generator, "CatResources", "Maintain Categories", "ResourceID", "CatResourceCategoryTreeEdit.aspx?PG=CatResources", strPKField)
    End Sub

    ''' <summary>
    ''' Forwards to Generator.AddPageRecord with the arguments reordered: ParentIdFieldName comes
    ''' before FKField. NameSpace and a trailing empty string are also added, so callers here never
    ''' pass the namespace themselves.
    ''' </summary>
    Public Sub AddPageRecord(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator, ByVal GroupName As String, ByVal Description As String, ByVal FKField As String, ByVal PageName As String, ByVal ParentIdFieldName As String)

        Generator.AddPageRecord(GroupName, Description, ParentIdFieldName, FKField, Generator.Parameters("NameSpace"), PageName, "")

    End Sub

End Class
