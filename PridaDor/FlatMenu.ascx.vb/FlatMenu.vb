''' <summary>
''' Writes the Visual Basic source of a FlatMenu user-control code-behind into the generator,
''' filling in the project description, namespaces and user name from the generator's parameters.
''' The emitted control loads its menu rows once per request into the dsMenu field when it loads. It
''' then renders them as nested HTML lists into the shared sbMenu builder through the chain AddNode
''' → AddChildNodes → AddChildNode → AddChildNodes, which recurses once per menu level. Finally it
''' copies the finished HTML into the MenuControl literal. AddChildNodes reads only the cached
''' dsMenu, so Page_Load must fill that field before any node is added.
''' </summary>
Public Class Template

    Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
        Dim DatabaseClient As String
        ' Padding with 20 spaces and then taking the first 20 characters gives a fixed-width "By"
        ' column: "abc" becomes "abc" followed by 17 spaces, and a 25-character name is cut to its
        ' first 20.
        Dim UserName As String = Generator.Parameters("UserName") & "                    "
        UserName = UserName.Substring(0, 20)
        ' Only the two client names tested below are shortened ("SqlClient" to "Sql",
        ' "SqlServerCe" to "SqlCe"); any other value is kept unchanged.
        DatabaseClient = Generator.Parameters("ADONETDatabaseClient")
        If DatabaseClient = "SqlClient" Then
            DatabaseClient = "Sql"
        End If
        If DatabaseClient = "SqlServerCe" Then
            DatabaseClient = "SqlCe"
        End If
        Generator.WriteLine("' ===============================================================================")
        Generator.WriteLine("' Class Name:   FlatMenu")
        Generator.WriteLine("'")
        Generator.Write("' Project Name: ")
        Generator.Write(Generator.Parameters("SystemDescription"))
        Generator.WriteLine("")
        Generator.WriteLine("'")
        Generator.WriteLine("' Description:  Treeform code behind class")
        Generator.WriteLine("' ===============================================================================")
        Generator.WriteLine("'")
        Generator.WriteLine("' Date         Build#  By                   Modifications")
        Generator.WriteLine("' ===============================================================================")
        Generator.Write("' ")
        ' The "MMM" pattern gives the month abbreviation of the generator's current culture, so
        ' the header text depends on where the generator runs.
        Generator.Write(DateTime.Today.ToString("dd-MMM-yyyy"))
        Generator.Write("          ")
        Generator.Write(UserName)
        Generator.WriteLine(" Initial release")
        Generator.WriteLine("'")
        Generator.WriteLine("' ===============================================================================")
        Generator.WriteLine("Imports Catalytic.Framework.Web ")
        Generator.WriteLine("Imports Catalytic.Framework ")
        ' The generated file imports the business-layer namespace built from both parameters;
        ' NameSpace "A" and BLNameSpace "B" produce the line "Imports A.B".
        Generator.Write("Imports ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.Write(".")
        Generator.Write(Generator.Parameters("BLNameSpace"))
        Generator.WriteLine("")
        Generator.WriteLine("Imports System.Web.UI.HtmlControls ")
        Generator.WriteLine("Imports System.Web.UI.WebControls ")
        Generator.WriteLine("Imports System.Web ")
        Generator.WriteLine("Imports System.Drawing ")
        Generator.WriteLine("Imports System.Data ")
        Generator.WriteLine("Imports System ")
        ' The namespace opened here is closed by the "End Namespace" line written at the end, so
        ' both writes must stay paired.
        Generator.Write("Namespace ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.WriteLine(" ")
        Generator.WriteLine("")
        Generator.WriteLine(" Public Class FlatMenu ")
        Generator.WriteLine(" Inherits System.Web.UI.UserControl ")
        Generator.WriteLine("   Protected MenuControl As System.Web.UI.WebControls.Literal ")
        ' In the emitted control, sbMenu collects every fragment appended by AddNode, AddChildNode
        ' and AddChildNodes during one request before Page_Load copies it to the literal.
        Generator.WriteLine("   Private sbMenu As System.Text.StringBuilder = New System.Text.StringBuilder ")
        Generator.WriteLine("   Private dsMenu As DataSet = Nothing ")
        Generator.WriteLine("")
        Generator.WriteLine("   Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) ")
        ' Clearing the literal first means the control renders nothing when the data set is
        ' missing or has no tables.
        Generator.WriteLine("     MenuControl.Text = """" ")
        Generator.WriteLine("     Dim RequiredFields As String() ")
        Generator.WriteLine("     Dim objStateEngine As StateEngine = Settings.SessionStateEngine ")
        Generator.WriteLine("     Dim RequiredFieldsPresent As Boolean = False ")
        ' Each doubled quote inside the generator's string literal becomes one quote in the
        ' output, so the emitted line is a VB string concatenation of the settings into
        ' single-quoted SQL values.
        Generator.WriteLine("     Dim MenuSQLString As String = ""SELECT * FROM CatMenu WHERE Display=1 AND Type='Menu' AND ProjectName='"" + Settings.ProjectName + ""' AND ConnectionName = '"" + Settings.ConnectionName + ""' ORDER BY Seq, Label"" ")
        Generator.WriteLine("     dsMenu = BLL.CatMenuBusiness.LoadAllSqlDataSet(""ConnectionString"", MenuSQLString) ")
        Generator.WriteLine("     If Not (dsMenu Is Nothing) AndAlso Not (dsMenu.Tables.Count = 0) Then ")
        Generator.WriteLine("       Dim dv As DataView = New DataView ")
        Generator.WriteLine("       dv.Table = dsMenu.Tables(0) ")
        ' Top-level items are the rows with a null ParentMenuId, ordered by Seq and then Label;
        ' their children are found later by AddChildNodes.
        Generator.WriteLine("       dv.RowFilter = "" ParentMenuId IS NULL"" ")
        Generator.WriteLine("       dv.Sort = "" Seq, Label"" ")
        Generator.WriteLine("       If Not (dv.Count = 0) Then ")
        Generator.WriteLine("         For Each dr As DataRowView In dv ")
        ' RequiredFields holds comma-separated names. With ConnectionName "Main" and the value
        ' "CustomerId,OrderId", the state engine is read at "Main.CustomerId" and "Main.OrderId".
        ' The item is rendered only if neither value is empty. The flag is reset to True for each
        ' row, and AndAlso stops the lookups after the first empty value.
        Generator.WriteLine("           If Not (dr(""RequiredFields"").ToString = """") Then ")
        Generator.WriteLine("             RequiredFields = dr(""RequiredFields"").ToString.Split("","".ToCharArray) ")
        Generator.WriteLine("             RequiredFieldsPresent = True ")
        Generator.WriteLine("             For Each RequiredField As String In RequiredFields ")
        Generator.WriteLine("               RequiredFieldsPresent = RequiredFieldsPresent AndAlso (Not (objStateEngine(dr(""ConnectionName"").ToString + ""."" + RequiredField).ToString = """")) ")
        Generator.WriteLine("             Next ")
        Generator.WriteLine("             If RequiredFieldsPresent Then ")
        Generator.WriteLine("               AddNode(dr) ")
        Generator.WriteLine("             End If ")
        Generator.WriteLine("           Else ")
        Generator.WriteLine("             AddNode(dr) ")
        Generator.WriteLine("           End If ")
        Generator.WriteLine("         Next ")
        Generator.WriteLine("       End If ")
        Generator.WriteLine("       MenuControl.Text = sbMenu.ToString ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("   End Sub ")
        Generator.WriteLine("")
        ' Each top-level item gets its own <ul><li><h2> wrapper, and its children are nested
        ' inside the same <li> before it closes. An empty LinkURL falls back to Default.aspx. A
        ' URL that starts with "http" in any letter case opens in a new window; any other URL is
        ' prefixed with RootDirectory.
        Generator.WriteLine("   Private Sub AddNode(ByVal dr As DataRowView) ")
        Generator.WriteLine("     Dim MenuId As Integer = CType(dr(""MenuId""), Integer) ")
        Generator.WriteLine("     sbMenu.Append(""<ul>"") ")
        Generator.WriteLine("     sbMenu.Append(""<li><h2>"") ")
        Generator.WriteLine("     Dim LinkURL As String = dr(""LinkURL"").ToString ")
        Generator.WriteLine("     If LinkURL = """" Then ")
        Generator.WriteLine("       LinkURL = ""Default.aspx"" ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("     If LinkURL.ToLower.StartsWith(""http"") Then ")
        Generator.WriteLine("       sbMenu.Append(""<a class='ExternalLink' target='_blank' href='"" + LinkURL + ""' title='"" + dr(""Label"").ToString + "" [External Link]'>"" + UISupport.TruncateText(dr(""Label"").ToString, Settings.MenuTruncateLimit) + ""</a></h2>"") ")
        Generator.WriteLine("     Else ")
        Generator.WriteLine("       LinkURL = Settings.RootDirectory + LinkURL ")
        Generator.WriteLine("       sbMenu.Append(""<a href='"" + LinkURL + ""' title='"" + dr(""Label"").ToString + ""'>"" + UISupport.TruncateText(dr(""Label"").ToString, Settings.MenuTruncateLimit) + ""</a></h2>"") ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("     AddChildNodes(MenuId) ")
        Generator.WriteLine("     sbMenu.Append(""</li>"") ")
        Generator.WriteLine("     sbMenu.Append(""</ul>"") ")
        Generator.WriteLine("   End Sub ")
        Generator.WriteLine("")
        ' Child items differ from top-level ones: an empty LinkURL has no Default.aspx fallback,
        ' so it becomes RootDirectory alone. Internal links also carry mouse handlers, and a "
        ' >" marker is added after the label when HasChildren reports sub-items.
        Generator.WriteLine("   Private Sub AddChildNode(ByVal dr As DataRowView) ")
        Generator.WriteLine("     Dim MenuId As Integer = CType(dr(""MenuId""), Integer) ")
        Generator.WriteLine("     sbMenu.Append(""<li>"") ")
        Generator.WriteLine("     Dim LinkURL As String = dr(""LinkURL"").ToString ")
        Generator.WriteLine("     If LinkURL.ToLower.StartsWith(""http"") Then ")
        Generator.WriteLine("       sbMenu.Append(""<a class='ExternalLink' target='_blank' href='"" + LinkURL + ""' title='"" + dr(""Label"").ToString + "" [External Link]'>"") ")
        Generator.WriteLine("     Else ")
        Generator.WriteLine("       LinkURL = Settings.RootDirectory + LinkURL ")
        ' The runs of doubled quotes reduce to double-quoted HTML attributes in the rendered page.
        ' The handlers call ShowHideSelectBoxes with 'hidden' on mouse-over and 'visible' on
        ' mouse-out.
        Generator.WriteLine("       sbMenu.Append(""<a href="""""" + LinkURL + """""" onmouseover=""""ShowHideSelectBoxes('hidden');"""" onmouseout=""""ShowHideSelectBoxes('visible');"""" title="""""" + dr(""Label"").ToString + """""">"") ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("     sbMenu.Append(UISupport.TruncateText(dr(""Label"").ToString, Settings.MenuTruncateLimit)) ")
        ' HasChildren runs its own count query for every child rendered. That query filters only
        ' on ParentMenuId, not on the Display, Type, project or connection conditions of the
        ' cached load, so its answer can differ from what AddChildNodes finds in dsMenu.
        Generator.WriteLine("     If HasChildren(MenuId.ToString) Then ")
        Generator.WriteLine("       sbMenu.Append(""&nbsp;&nbsp;&nbsp;>"") ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("     sbMenu.Append(""</a>"") ")
        Generator.WriteLine("     AddChildNodes(MenuId) ")
        Generator.WriteLine("     sbMenu.Append(""</li>"") ")
        Generator.WriteLine("   End Sub ")
        Generator.WriteLine("")
        ' Children are taken from the cached dsMenu by a DataView filter rather than a new query.
        ' The <ul> is written when at least one row matches, even if the required-field check then
        ' skips every one of those rows.
        Generator.WriteLine("   Private Sub AddChildNodes(ByVal ParentID As Integer) ")
        Generator.WriteLine("     Dim RequiredFields As String() ")
        Generator.WriteLine("     Dim objStateEngine As StateEngine = Settings.SessionStateEngine ")
        Generator.WriteLine("     Dim RequiredFieldsPresent As Boolean = False ")
        Generator.WriteLine("     If Not (dsMenu Is Nothing) And Not (dsMenu.Tables.Count = 0) Then ")
        Generator.WriteLine("       If Not (dsMenu.Tables(0).Rows.Count = 0) Then ")
        Generator.WriteLine("         Dim dv As DataView = New DataView ")
        Generator.WriteLine("         dv.Table = dsMenu.Tables(0) ")
        ' A parent id of 7 gives the filter " ParentMenuId = 7"; sorting matches the top level
        ' (Seq, then Label).
        Generator.WriteLine("         dv.RowFilter = "" ParentMenuId = "" + ParentID.ToString")
        Generator.WriteLine("         dv.Sort = "" Seq, Label"" ")
        Generator.WriteLine("         If Not (dv.Count = 0) Then ")
        Generator.WriteLine("           sbMenu.Append(""<ul>"") ")
        Generator.WriteLine("           For Each dr As DataRowView In dv ")
        Generator.WriteLine("             If Not (dr(""RequiredFields"").ToString = """") Then ")
        Generator.WriteLine("               RequiredFields = dr(""RequiredFields"").ToString.Split("","".ToCharArray) ")
        Generator.WriteLine("               RequiredFieldsPresent = True ")
        Generator.WriteLine("               For Each RequiredField As String In RequiredFields ")
        Generator.WriteLine("                 RequiredFieldsPresent = RequiredFieldsPresent AndAlso (Not (objStateEngine(dr(""ConnectionName"").ToString + ""."" + RequiredField).ToString = """")) ")
        Generator.WriteLine("               Next ")
        Generator.WriteLine("               If RequiredFieldsPresent Then ")
        Generator.WriteLine("                 AddChildNode(dr) ")
        Generator.WriteLine("               End If ")
        Generator.WriteLine("             Else ")
        Generator.WriteLine("               AddChildNode(dr) ")
        Generator.WriteLine("             End If ")
        Generator.WriteLine("           Next ")
        Generator.WriteLine("           sbMenu.Append(""</ul>"") ")
        Generator.WriteLine("         End If ")
        Generator.WriteLine("       End If ")
        Generator.WriteLine("     End If ")
        Generator.WriteLine("   End Sub ")
        Generator.WriteLine("")
        Generator.WriteLine("   Private Function HasChildren(ByVal ParentID As String) As Boolean ")
        Generator.WriteLine("     Dim SQLString As String = ""SELECT count(*) FROM CatMenu WHERE (ParentMenuId = "" + ParentID + "")"" ")
        ' The scalar count is converted to Integer with CType, and any count above zero counts as
        ' having children.
        Generator.WriteLine("     Dim CountRecords As Integer = CType(OleDbHelper.ExecuteScalar(""ConnectionString"", CommandType.Text, SQLString), Integer) ")
        Generator.WriteLine("     Return (CountRecords > 0) ")
        Generator.WriteLine("   End Function ")
        Generator.WriteLine("")
        ' InitializeComponent attaches Page_Load to the Load event before the base OnInit runs, so
        ' the menu is built when the control loads.
        Generator.WriteLine("   Protected Overloads Overrides Sub OnInit(ByVal e As EventArgs) ")
        Generator.WriteLine("     InitializeComponent ")
        Generator.WriteLine("     MyBase.OnInit(e) ")
        Generator.WriteLine("   End Sub ")
        Generator.WriteLine("")
        Generator.WriteLine("   Private Sub InitializeComponent() ")
        Generator.WriteLine("     AddHandler Me.Load, AddressOf Me.Page_Load ")
        Generator.WriteLine("   End Sub ")
        ' These writes close the generated class and namespace that were opened earlier in this
        ' method.
        Generator.WriteLine(" End Class ")
        Generator.WriteLine("End Namespace")
        Generator.WriteLine("")
    End Sub

End Class
