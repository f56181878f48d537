Imports Npgsql
Imports PelnoBex.SchemaHandler.SchemaHandlerADO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each template part, in order, generates its file through the generator; the lines checked come
''' from the input: the wizard parameters (Namespace Orders.Web, BLNamespace Business, DLNamespace Data,
''' PageLanguage VB, SystemDescription Order desk), the tables and columns read, their relationship, the
''' customer table's Description (Our customers), its name column's (Name &amp; "nick") and the connection
''' (OrdersConnection); and the lines that keep the generated code right on other input (a missing
''' request value, a postback, markup in a stored value).
''' </summary>
Public Class TemplateTests
    Implements IClassFixture(Of TemplateFixture)

    ''' <summary>
    ''' One fixture instance, and so one test schema and one schema read, is shared by every test in
    ''' this class. A test that changes it, as MainFormLeavesOutAnExcludedView does, must put it
    ''' back.
    ''' </summary>
    Private ReadOnly fixture As TemplateFixture

    ''' <summary>
    ''' xUnit passes in the single fixture instance it created for this class.
    ''' </summary>
    Public Sub New(fixture As TemplateFixture)
        Me.fixture = fixture
    End Sub

    ''' <summary>
    ''' Each row names the template part folder, its template file, the table to generate for
    ''' (Nothing for a project-level template) and the lines that must appear in the output.
    ''' customer is the table with the identity key, the Our customers description and the related
    ''' order_line table.
    ''' </summary>
    <Theory>
    <InlineData("PridaDor/CatUserData.cs", "CatUserData.vb", Nothing, "// Project Name: Order desk", "namespace Orders.Web.Data")>
    <InlineData("PridaDor/AddDialog.aspx", "AddDialog.aspx.vb", Nothing, "<%@ Page language=""VB"" CodeFile=""AddDialog.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.AddDialog"" %>")>
    <InlineData("PridaDor/CatMetaDataEdit.aspx.vb", "Template.vb", Nothing, "Imports Orders.Web.Business", "Namespace Orders.Web")>
    <InlineData("PridaDor/CatResourceAdmin.aspx.cs", "Template.vb", Nothing, "// Project Name: Order desk", "namespace Orders.Web")>
    <InlineData("PridaDor/frmMain.cs", "frmMain.vb", Nothing, "private System.Windows.Forms.MenuItem menuCustomer;", "private System.Windows.Forms.MenuItem menuOrderLine;", "private System.Windows.Forms.MenuItem menuActiveCustomer;")>
    <InlineData("PridaDor/AddDialog.aspx.vb", "Template.vb", Nothing, "Namespace Orders.Web", "Public Class AddDialog", "Public IframeHTML As String", "Public Property DialogTitle() As String", "If Not (Request(""ScreenName"") Is Nothing) AndAlso Not (Request(""ScreenName"").Length = 0) Then")>
    <InlineData("PridaDor/Settings.cs", "Settings.vb", Nothing, "namespace Orders.Web.NUnit", "public static string OrdersConnectionConnectionString")>
    <InlineData("PridaDor/CatResourceRelatedResourceEdit.aspx.cs", "CatResourceRelatedResourceEdit.aspx.vb", Nothing, "using Orders.Web.Business;", "using Orders.Web.Data;", "ViewScript += ""ShowResourceViewPopup('View Resource','ResourceID','"" + HttpUtility.JavaScriptStringEncode(txtOriginalValueResourceId.Text) + ""');"";")>
    <InlineData("PridaDor/CatResourceTypeBrowse.aspx.cs", "CatResourceTypeBrowse.aspx.vb", Nothing, "// Project Name: Order desk", "namespace Orders.Web", "imgTypeImageSQL += "" WHERE [ResourceTypeId] = "" + int.Parse(strResourceTypeID);")>
    <InlineData("PridaDor/TableWebServiceFrame.aspx.vb", "V8.0_Standard_VB_ItemTemplates_Web_WebServiceFrame.vb", "customer", "'*  Class:      CustomerWebServiceFrame.aspx.cs", "Imports Orders.Web.Business")>
    <InlineData("PridaDor/TableEditHelp", "Template.vb", "customer", "<title>Help for Our customers edit screen</title>", "customer_id:", "OrderLine grid:")>
    <InlineData("PridaDor/TableViewHelp", "Template.vb", "customer", "<title>Help for Our customers view screen</title>", "customer_id:", "OrderLine grid:")>
    <InlineData("PridaDor/ResetPassword.aspx", "Template.cs", Nothing, "<%@ Page language=""VB"" MasterPageFile=""~/MasterPage.master"" CodeFile=""ResetPassword.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.ResetPassword"" %>")>
    <InlineData("PridaDor/TreePopup.ascx", "template.vb", Nothing, "<%@ Control CodeFile=""TreePopup.ascx.vb"" Language=""VB"" AutoEventWireup=""false"" Inherits=""Orders.Web.TreePopup"" %>")>
    <InlineData("PridaDor/ResetPassword.aspx.cs", "Template.vb", Nothing, "using Orders.Web.Business;", "namespace Orders.Web",
        "private Boolean NoUserError { get { return Convert.ToBoolean(ViewState[""NoUserError""]); } set { ViewState[""NoUserError""] = value; } }",
        "lblMessage.Text =  ""Password for '"" + HttpUtility.HtmlEncode(UserName) + ""' has been reset to: "" + NewPassword + ""<br>Click 'OK' to return to User edit screen"";")>
    <InlineData("PridaDor/FlatMenu.ascx.vb", "FlatMenu.vb", Nothing, "Imports Orders.Web.Business", "Namespace Orders.Web", "If Not (dsMenu Is Nothing) AndAlso Not (dsMenu.Tables.Count = 0) Then")>
    <InlineData("PridaDor/ImageUpload.aspx", "ImageUpload.aspx.generator.vb", Nothing, "<%@ Page language=""VB"" CodeFile=""ImageUpload.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.ImageUpload"" %>")>
    <InlineData("PridaDor/CatResourceViewContainer.aspx.cs", "CS_GlobalTemplates_Web_CatResourceViewContainer.aspx.vb", Nothing, "// Project Name: Order desk", "namespace Orders.Web",
        "public string strIframeHTML;", "if (!string.IsNullOrEmpty(Title))",
        "if (!string.IsNullOrEmpty(PageURL) && Uri.TryCreate(PageURL, UriKind.RelativeOrAbsolute, out PageUri) && (!PageUri.IsAbsoluteUri || PageUri.Scheme == Uri.UriSchemeHttp || PageUri.Scheme == Uri.UriSchemeHttps))")>
    <InlineData("PridaDor/HelpInfo.aspx", "HelpInfo.aspx.vb", Nothing, "<%@ Page language=""VB"" CodeFile=""HelpInfo.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.HelpInfo"" %>")>
    <InlineData("PridaDor/TableList.aspx", "Template.vb", "customer", "<%@ MasterType TypeName=""Orders.Web.CATBaseMaster"" %>", "<asp:Label id=""lblLabelCustomerId"" runat=""server"" cssclass=""LabelStyle"">customer_id:</asp:Label>",
        "<asp:Label id=""lblLabelName"" runat=""server"" cssclass=""LabelStyle"">Name &amp; &quot;nick&quot;:</asp:Label>")>
    <InlineData("PridaDor/MenuTab.ascx.vb", "Template.vb", Nothing, "' Project Name: Order desk", "Namespace Orders.Web")>
    <InlineData("PridaDor/Login.aspx", "Template.cs", Nothing, "<%@ Page Language=""VB"" MasterPageFile=""~/MasterPage.master"" CodeFile=""Login.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.Login"" %>")>
    <InlineData("PridaDor/TableView.aspx", "Template.vb", "customer", "<%@ Page Language=""VB"" MasterPageFile=""~/MasterPage.master"" AutoEventWireup=""false"" CodeFile=""CustomerView.aspx.vb"" Inherits=""Orders.Web.CustomerView""%>", "<asp:Label id=""lblLabelCustomerId"" runat=""server"" CssClass=""LabelStyle"">customer_id:</asp:Label>")>
    <InlineData("PridaDor/RolesEdit.ascx", "Template.vb", Nothing, "<%@ Control Language=""VB"" AutoEventWireup=""false"" CodeFile=""RolesEdit.ascx.vb"" Inherits=""Orders.Web.RolesEdit"" TargetSchema=""http://schemas.microsoft.com/intellisense/ie5"" %>")>
    <InlineData("PridaDor/CatSettingsEdit.aspx.vb", "Template.vb", Nothing, "Imports Orders.Web.Business", "Namespace Orders.Web")>
    <InlineData("PridaDor/TreePopupPage.aspx", "TreePopupPage.aspx.vb", Nothing, "<%@ Page language=""VB"" CodeFile=""TreePopupPage.aspx.vb"" AutoEventWireup=""false"" Inherits=""Orders.Web.TreePopupPage"" %>")>
    <InlineData("PridaDor/TableNUnit.cs", "Template.vb", "customer", "// Class Name:   CustomerNUnit", "namespace Orders.Web.NUnit")>
    <InlineData("PridaDor/TableWebService.cs", "Template.vb", "customer", "// Class Name:   CustomerWebService.cs", "return CustomerBusiness.Load(""OrdersConnectionConnectionString"", CustomerId, withChildren);")>
    Public Sub TemplateGeneratesItsFile(part As String, templateFile As String, table As String, ParamArray expectedLines As String())
        ' Generate returns Nothing when the template writes no file. Array.ConvertAll then throws,
        ' so the test fails instead of passing with no lines checked.
        Dim lines As String() = fixture.Generate(part, templateFile, table)

        ' Trimming drops the generated indentation, so an expected line matches a whole line
        ' whatever its depth.
        Dim trimmed As String() = Array.ConvertAll(lines, Function(line) line.Trim())
        ' Each expected line must equal some whole trimmed line; their order in the file is not
        ' checked.
        For Each expected As String In expectedLines
            Assert.Contains(expected, trimmed)
        Next
    End Sub

    ''' <summary>
    ''' Runs each template twice, each time with one extra setting: first the SqlServerCe client,
    ''' then FrameworkException turned on.
    ''' </summary>
    <Theory>
    <InlineData("PridaDor/CatUserData.cs", "CatUserData.vb", Nothing)>
    <InlineData("PridaDor/TableWebService.cs", "Template.vb", "customer")>
    Public Sub CatchBlocksCompileAndLeaveTheMethod(part As String, templateFile As String, table As String)
        ' SqlServerCe is given after the common SqlClient setting. In the web service template it
        ' maps to SqlCe and selects the SqlCeException clause.
        Dim sqlCe As String() = Array.ConvertAll(fixture.Generate(part, templateFile, table, {New String() {"ADONETDatabaseClient", "SqlServerCe"}}), Function(line) line.Trim())
        Assert.Contains("catch (System.Data.SqlServerCe.SqlCeException ex)", sqlCe)

        ' Where the exception policy does not rethrow, the catch still throws, so RecordExists and
        ' the methods returning a value do not fall through.
        Dim framework As String() = Array.ConvertAll(fixture.Generate(part, templateFile, table, {New String() {"FrameworkException", "True"}}), Function(line) line.Trim())
        ' IndexOf finds the first if (rethrow) line, which belongs to the first catch clause
        ' written. If none is found it returns -1, Skip(0) then takes the file's first five lines,
        ' and the comparison fails.
        Dim policy As Integer = Array.IndexOf(framework, "if (rethrow)")
        ' The five expected lines are the branch body, the throw after it and the clause's closing
        ' brace. The clause thus ends in a throw whichever way the policy answers.
        Assert.Equal({"{", "throw;", "}", "throw;", "}"}, framework.Skip(policy + 1).Take(5))
    End Sub

    <Fact>
    Public Sub MainFormLeavesOutAnExcludedView()
        ' active_customer is the only view in the fixture's schema, so excluding it leaves the
        ' main form with no views at all.
        Dim view As ADOTable = fixture.Schema.Tables.Find(Function(table) table.TableName = "active_customer")
        view.IsExcluded = True
        ' Finally restores the flag even when an assertion fails, since the other tests share the
        ' same schema.
        Try
            Dim lines As String() = Array.ConvertAll(fixture.Generate("PridaDor/frmMain.cs", "frmMain.vb"), Function(line) line.Trim())
            ' No line for the view may remain, and the views menu must be written disabled.
            Assert.DoesNotContain(lines, Function(line) line.Contains("menuActiveCustomer"))
            Assert.Contains("this.menuViews.Enabled = false;", lines)
        Finally
            view.IsExcluded = False
        End Try
    End Sub

    <Fact>
    Public Sub ResourceEditPageRecordsItsReturnTargetOnTheFirstLoadOnly()
        Dim lines As String() = Array.ConvertAll(fixture.Generate("PridaDor/CatResourceRelatedResourceEdit.aspx.cs", "CatResourceRelatedResourceEdit.aspx.vb"), Function(line) line.Trim())
        ' The comment line anchors the check. The two lines just above it must open the first-load
        ' branch, so the referring page is recorded only when the request is not a postback.
        Dim record As Integer = Array.IndexOf(lines, "// Record the refering page so we can return there after the update is processed:")
        Assert.Equal({"if (!Page.IsPostBack)", "{"}, lines.Skip(record - 2).Take(2))
    End Sub

    <Fact>
    Public Sub FlatMenuShowsAnItemOnlyWhenEveryRequiredFieldIsPresent()
        Dim lines As String() = Array.ConvertAll(fixture.Generate("PridaDor/FlatMenu.ascx.vb", "FlatMenu.vb"), Function(line) line.Trim())

        ' Both lines must appear exactly twice. The flag starts True, and each required field ANDs
        ' in a test that its state-engine value, keyed by connection name and field, is not empty,
        ' so one empty field leaves it False.
        Assert.Equal(2, Array.FindAll(lines, Function(line) line = "RequiredFieldsPresent = True").Length)
        Assert.Equal(2, Array.FindAll(lines, Function(line) line = "RequiredFieldsPresent = RequiredFieldsPresent AndAlso (Not (objStateEngine(dr(""ConnectionName"").ToString + ""."" + RequiredField).ToString = """"))").Length)
    End Sub

    <Fact>
    Public Sub SettingsPageKeepsEachAreasStoredStyleAndTheTabFontColour()
        Dim lines As String() = Array.ConvertAll(fixture.Generate("PridaDor/CatSettingsEdit.aspx.vb", "Template.vb"), Function(line) line.Trim())

        ' For each of the three areas, a PopulateComboBox call must fill that area's style combo
        ' from the stored obj value; the middle arguments are not checked.
        For Each area As String In New String() {"NavBar", "Tab", "Footer"}
            Assert.Contains(lines, Function(line) line.StartsWith("UISupport.PopulateComboBox(cbo" & area & "Style, ") AndAlso line.EndsWith(", obj." & area & "Style.ToString)"))
        Next
        ' Saved in the global mode as in the custom one.
        Assert.Equal(2, Array.FindAll(lines, Function(line) line = "obj.TabFontColor = txtTabFontColor.Text").Length)
    End Sub

    <Fact>
    Public Sub PerTableTemplateWritesNoFileForATableWithoutPrimaryKey()
        ' The note table has no primary key, so the per-table template writes no file and Generate
        ' returns Nothing.
        Assert.Null(fixture.Generate("PridaDor/TableNUnit.cs", "Template.vb", "note"))
    End Sub

    <Fact>
    Public Sub MenuRecordGoesUnderItsMenuEntity()
        ' Generating sets LastGenerator, whose parameters SerializeParametersSQL then writes to
        ' the test database.
        fixture.Generate("PridaDor/CatSettingsEdit.aspx.vb", "Template.vb")
        fixture.LastGenerator.SerializeParametersSQL()

        ' The fixture's ConnectionString sets the test schema as its search path, so the
        ' unqualified CatMenu name is found in that schema.
        Using connection As New NpgsqlConnection(fixture.ConnectionString)
            connection.Open()
            ' Rows are picked by ProjectName, which matches the Orders.Web Namespace setting given
            ' by the fixture.
            Using reader As NpgsqlDataReader = New NpgsqlCommand("SELECT ParentMenuId, Label FROM CatMenu WHERE ProjectName = 'Orders.Web'", connection).ExecuteReader()
                ' Exactly one row must come back, with parent menu id 103 and the label Maintain
                ' Settings. The last Read confirms there is no second row.
                Assert.True(reader.Read())
                Assert.Equal("103", reader.GetString(0))
                Assert.Equal("Maintain Settings", reader.GetString(1))
                Assert.False(reader.Read())
            End Using
        End Using
    End Sub
End Class
