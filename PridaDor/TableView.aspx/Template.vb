' Generates the markup of an ASP.NET view page that shows one record of a table as read-only
' labels, and writes it through the generator's Write/WriteLine calls. GenerateCode writes the
' page directives, hidden state fields, one label row per column and a data grid per qualifying
' child relationship, then the OK and Print buttons. HasChildrenCheck runs first and applies the
' same relationship filter as the grid loop, so the ChildTabs registration and the GridContainer
' wrapper appear only when at least one grid will be written. TableExists backs both. Code
' preservation regions are placed at fixed points between the generated sections.
Imports PelnoBex.BaseServices.Generator
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

Public Class Template


	''' <summary>
	''' This subroutine generates code for a table.
	''' </summary>
	''' <param name="Generator">
	''' The generator passed by the CAT framework is used to manage code generation.
	''' </param>
	Sub GenerateCode(ByRef Generator As SchemaGenerator)

		' A table with no primary key columns stops generation with GenerateAbortException before
		' any output is written, so no partial page is produced.
		If Generator.Table.PKColumns.Count = 0 Then
			Throw New PelnoBex.BaseServices.Generator.GenerateAbortException( _
				"This template can only be run against Tables with Primary Keys")
		End If

		Dim ColumnAlias As String
		Dim Col As ADOColumn
		Dim Column As ADOColumn
		Dim viewPrintButton As Boolean
		Dim columnDescription As String
		Dim columnDisplay As Boolean
		Dim hasChildren As Boolean

		' The ViewPrintButton table parameter defaults to True when it is not set.
		viewPrintButton = Generator.Table.FindCustomParamBooleanWithDefault("ViewPrintButton", True)

		hasChildren = False
		' This has to be known before the directives are written, because the ChildTabs Register
		' directive sits in the page header well ahead of the grids.
		hasChildren = HasChildrenCheck(Generator)

		Dim useDBMetaData As Boolean
		' The global UseDBMetaData parameter defaults to False. When True, it forces the Print
		' button on and makes every column display, ignoring ViewDisplay.
		useDBMetaData = Generator.ParametersBooleanWithDefault("UseDBMetaData", False)

		' Always show print button if we will be using DBMetaData
		If useDBMetaData Then
			viewPrintButton = True
		End If

		' Builds the Page directive from parameters. For example, table Customer, PageSuffix "vb"
		' and Namespace "App" give CodeFile="CustomerView.aspx.vb" and
		' Inherits="App.CustomerView".
		Generator.Write("<%@ Page Language=""")
		Generator.Write(Generator.Parameters("PageLanguage"))
		Generator.Write(""" MasterPageFile=""~/MasterPage.master"" AutoEventWireup=""false"" CodeFile=""")
		Generator.Write(Generator.Table.PascalCaseName)
		Generator.Write("View.aspx.")
		Generator.Write(Generator.Parameters("PageSuffix"))
		Generator.Write(""" Inherits=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.Write(".")
		Generator.Write(Generator.Table.PascalCaseName)
		Generator.WriteLine("View""%>")
		Generator.Write("<%@ MasterType TypeName=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(".CATBaseMaster"" %>")
		Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""PageGroupTabs"" Src=""~/_uc/PageGroupTabs.ascx"" %>")
		Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""ImageField"" Src=""~/_uc/CatImageField.ascx"" %>")
		If hasChildren Then
			Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""ChildTabs"" Src=""~/_uc/ChildTabs.ascx"" %>")
		End If
		Generator.Write("<%@ Import Namespace=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(""" %>")
		Generator.WriteLine("<%@ Register Assembly=""AjaxControlToolkit"" Namespace=""AjaxControlToolkit"" TagPrefix=""ajaxToolkit"" %>")
		Generator.WriteLine("<asp:Content id=""Content1"" ContentPlaceHolderid=""PageContent"" Runat=""Server"">")
		' These hidden inputs and invisible text boxes carry page state for the code-behind. They
		' are emitted unconditionally, so the code-behind can reference them on every generated
		' page.
		Generator.WriteLine("<input type=""hidden"" name=""NavToSub"" id=""NavToSub"" runat=""server"" />")
		Generator.WriteLine("<asp:TextBox id=""_txtPG"" runat=""server"" visible=""False"" CssClass=""TextBoxStyle""></asp:TextBox>")
		Generator.WriteLine("<asp:TextBox id=""_txtTab"" runat=""server"" visible=""False"" CssClass=""TextBoxStyle""></asp:TextBox>")
		Generator.WriteLine("<asp:TextBox id=""_txtReferringURL"" runat=""server"" visible=""False"" CssClass=""TextBoxStyle""></asp:TextBox>")
		Generator.WriteLine("<asp:TextBox id=""_txtPrintViewURL"" runat=""server"" visible=""false"" CssClass=""TextBoxStyle""></asp:TextBox>")
		' The empty WriteLine after each preservation region ends the line, so the following
		' markup starts on a fresh line.
		Generator.Write(Generator.CodePreservationRegion("ExtraHiddenFields"))
		Generator.WriteLine("")
		Generator.WriteLine("<Include:PageGroupTabs id=""PageGroupTabs1"" runat=""server""></Include:PageGroupTabs>")
		Generator.WriteLine("<asp:Literal id=""litHeader"" visible=""false"" runat=""server""></asp:Literal>")
		Generator.WriteLine("<br/>")

		'original Select query values grabbed from Page_Load to prevent previous values is form reloaded from Query String vars
		For Each Col In Generator.Table.PKColumns
			'write a hidden text box to store orginal key value to refetch record after update
			Generator.Write("<asp:TextBox id=""txtOriginalValue")
			' Writes one invisible text box per key column, e.g. txtOriginalValueCustomerId. A
			' composite key therefore gets one box per part.
			Generator.Write(Col.PascalCaseName)
			Generator.WriteLine(""" runat=""server"" visible=""false"" CssClass=""TextBoxStyle""></asp:TextBox>")
		Next
		Generator.WriteLine("<table class=""NormalText"">")
		Generator.Write(Generator.CodePreservationRegion("BeforeError"))
		Generator.WriteLine("")
		Generator.WriteLine("	<tr valign=""top"">")
		Generator.WriteLine("		<td colspan=""2"">")
		Generator.WriteLine("			<asp:Label id=""lblSystemError"" forecolor=""red"" runat=""server""/>")
		Generator.WriteLine("		</td>")
		Generator.WriteLine("	</tr>")
		Generator.Write(Generator.CodePreservationRegion("BeforeControls"))
		Generator.WriteLine("")

		'loop through Columns
		For Each Column In Generator.Table.Columns

			' The label text is the column's Description parameter, falling back to the raw column
			' name. It is XML-escaped because it is written as element content.
			columnDescription = Generator.EscapedXML( _
				Column.FindCustomParamWithDefault("Description", Column.ColumnName))

			' ViewDisplay defaults to True, so columns are shown unless explicitly turned off.
			columnDisplay = Column.FindCustomParamBooleanWithDefault("ViewDisplay", True)
			If useDBMetaData Then
				columnDisplay = True
			End If

			If columnDisplay Then

				Generator.WriteLine("	<tr valign=""top"">")
				Generator.WriteLine("		<td nowrap=""nowrap"" class=""LabelStyle"">")
				Generator.Write("			<asp:Label id=""lblLabel")
				Generator.Write(Column.PascalCaseName)
				Generator.Write(""" runat=""server"" CssClass=""LabelStyle"">")
				Generator.Write(columnDescription)
				Generator.WriteLine(":</asp:Label>")
				Generator.WriteLine("		</td>")
				Generator.WriteLine("		<td class=""ValueStyle"">")
				'Does not allow "none" in label/text box screens
				'We do not put 'none' fields on list pages so do not check for 'none' ListGrid
				If Column.DefaultControlType = "none" Then
					If Column.DataType = "image" Then
						Generator.Write("			<Include:ImageField id=""cif")
						Generator.Write(Column.PascalCaseName)
						Generator.WriteLine(""" runat=""server"" visible=""true""></Include:ImageField>")
					Else
						Generator.Write("			&lt;")
						Generator.Write(Column.DataType)
						Generator.WriteLine("&gt;")
					End If
				Else
					' Every other displayed column gets an empty value label named "lbl" plus the
					' column name. The code-behind is left to fill its text.
					Generator.Write("			<asp:Label id=""lbl")
					Generator.Write(Column.PascalCaseName)
					Generator.WriteLine(""" runat=""server"" CssClass=""ValueStyle""></asp:Label>")
				End If
				Generator.WriteLine("		</td>")
				Generator.WriteLine("	</tr>")
			End If
		Next

		Generator.WriteLine("</table>")

		'Create child tabs
		If hasChildren Then
			' The ChildTabs control and the GridContainer div are opened only when
			' HasChildrenCheck found a grid. The div is closed after the relationship loop.
			Generator.WriteLine("<include:ChildTabs id=""ChildTabs1"" runat=""server"" />")
			Generator.WriteLine("<div id=""GridContainer"" runat=""server"">")
		End If

		'Now create the datagrids
		For Each R As ADORelationship In Generator.Table.ChildRelationships
			' A relationship gets a grid only if all of these hold: its FK table is among the
			' generator's tables; RelationshipSelect (default "True") is "True"; the FK table has
			' a key; RelationshipChildCollection (default "True") is "True"; and
			' RelationshipChildTabControl is exactly "Show As Grid".
			If TableExists(R.FKTableName, Generator.Tables) Then
				' The alias is the child table's Pascal name followed by the formatted
				' relationship sequence. It prefixes the grid id ("grd" + alias) and every label
				' id inside it.
				ColumnAlias = R.PascalCaseFKTableName & R.RelationshipTableSequenceFormatted
				Dim CustomParamNode As String = R.FindCustomParam("SelectRelationship")
				If Generator.GetXMLElement(CustomParamNode, "RelationshipSelect", "True") = "True" And R.FKTable.PKColumns.Count > 0 Then
					If Generator.GetXMLElement(CustomParamNode, "RelationshipChildCollection", "True") = "True" Then
						If Generator.GetXMLElement(CustomParamNode, "RelationshipChildTabControl") = "Show As Grid" Then
							Generator.Write("<asp:datagrid id=""grd")
							Generator.Write(ColumnAlias)
							Generator.WriteLine(""" runat=""server"" ")
							Generator.WriteLine("	AllowPaging=""true"" ")
							Generator.WriteLine("	AutoGenerateColumns=""false"" ")
							Generator.WriteLine("	PagerStyle-Mode=""NumericPages"" ")
							Generator.WriteLine("	cellspacing=""0"" ")
							Generator.WriteLine("	cellpadding=""2""")
							Generator.WriteLine("	AllowSorting=""true"" ")
							' The page size is left as a data-binding expression, so
							' Settings.ItemsPerPage is read when the generated page binds, not at
							' generation time.
							Generator.WriteLine("	pagesize=""<%# Settings.ItemsPerPage %>""")
							Generator.WriteLine("	Width=""100%"" GridLines=""None"" CssClass=""GridStyle"">")
							Generator.WriteLine("	<HeaderStyle CssClass=""GridHeaderStyle""></HeaderStyle>")
							Generator.WriteLine("	<PagerStyle  CssClass=""GridPagerStyle"" Mode=""NumericPages"" Font-Italic=""false""></PagerStyle>")
							Generator.WriteLine("	<ItemStyle CssClass=""GridItemStyle""></ItemStyle>")
							Generator.WriteLine("	<AlternatingItemStyle CssClass=""GridAlternatingItemStyle""></AlternatingItemStyle>")
							Generator.WriteLine("	<Columns>")
							For Each GridColumn As ADOColumn In R.FKTable.Columns
								Dim GridColumnDescription As String
								GridColumnDescription = Generator.EscapedXML(GridColumn.FindCustomParamWithDefault("Description", GridColumn.ColumnName))
								Dim GridColumnNameSort As String
								GridColumnNameSort = Generator.EscapedXML(GridColumn.ColumnName)
								Dim GridColumnNameTemplate As String
								GridColumnNameTemplate = ""
								' The Eval field name is escaped for the page language, with
								' PageSuffix compared case-insensitively. A suffix other than VB
								' or CS leaves the name empty.
								If Generator.Parameters("PageSuffix").ToUpper = "VB" Then
									GridColumnNameTemplate = GridColumn.ColumnNameEscapedVB
								ElseIf Generator.Parameters("PageSuffix").ToUpper = "CS" Then
									GridColumnNameTemplate = GridColumn.ColumnNameEscapedCS
								End If

								Dim listGrid As Boolean
								listGrid = GridColumn.FindCustomParamBooleanWithDefault("ListGrid", True)
								' Every FK table column gets a TemplateColumn. Columns with
								' ListGrid set to False, or with control type "none", are only
								' marked visible="false".
								If listGrid And (GridColumn.DefaultControlType = "none") = False Then
									Generator.Write("		<asp:TemplateColumn HeaderText=""")
									Generator.Write(GridColumnDescription)
									Generator.Write(""" SortExpression=""")
									Generator.Write(GridColumnNameSort)
									Generator.WriteLine(""" visible=""true"">")

								Else
									Generator.Write("		<asp:TemplateColumn HeaderText=""")
									Generator.Write(GridColumnDescription)
									Generator.Write(""" SortExpression=""")
									Generator.Write(GridColumnNameSort)
									Generator.WriteLine(""" visible=""false"">")
								End If
								Generator.WriteLine("			<itemtemplate>")
								' DatePicker columns are formatted through Settings.DateFormat at
								' bind time. For example, a DateFormat of "dd/MM/yyyy" yields the
								' format string "{0:dd/MM/yyyy}". Image columns get an empty label
								' with no binding.
								If GridColumn.DefaultControlType = "DatePicker" Then
									Generator.Write("				<asp:Label id=""lblR")
									Generator.Write(ColumnAlias)
									Generator.Write(GridColumn.PascalCaseName)
									Generator.Write(""" EnableViewState=""true"" runat=""server"" Text='<%# DataBinder.Eval(Container.DataItem,""")
									Generator.Write(GridColumnNameTemplate)
									Generator.WriteLine(""", ""{0:"" + Settings.DateFormat + ""}"") %>'></asp:Label>		 ")
								ElseIf GridColumn.DataType = "image" Then
									Generator.Write("				<asp:label id=""lblR")
									Generator.Write(ColumnAlias)
									Generator.Write(GridColumn.PascalCaseName)
									Generator.WriteLine(""" CssClass=""GridLabelStyle"" runat=""server"" Text='' />				")
								Else
									Generator.Write("				<asp:Label id=""lblR")
									Generator.Write(ColumnAlias)
									Generator.Write(GridColumn.PascalCaseName)
									Generator.Write(""" EnableViewState=""true"" runat=""server"" Text='<%# DataBinder.Eval(Container.DataItem,""")
									Generator.Write(GridColumnNameTemplate)
									Generator.WriteLine(""") %>'></asp:Label>		 ")
								End If

								Generator.WriteLine("			</ItemTemplate>")
								Generator.WriteLine("		</asp:TemplateColumn>")

							Next
							Generator.WriteLine("	</Columns>")
							Generator.WriteLine("</asp:datagrid>")
						End If
						' This blank line is written for each relationship passing the collection
						' check, whether or not a grid was emitted.
						Generator.WriteLine("	")
					End If
				End If
			End If
		Next
		If hasChildren Then
			Generator.WriteLine("</div>")
		End If
		Generator.WriteLine("<br/>")
		Generator.Write(Generator.CodePreservationRegion("BeforeButtons"))
		Generator.WriteLine("")
		'there is no View function in View template only the OK to close form button displays
		Generator.Write("<asp:Button id=""cmdOk"" runat=""server"" ToolTip=""Close this screen and return to previous screen"" Text=""")
		' The OK button text and CSS class come from the ViewOkButtonText and ViewOkButtonStyle
		' table parameters, defaulting to "OK" and "ButtonStyle".
		Generator.Write(Generator.Table.FindCustomParamWithDefault("ViewOkButtonText", "OK"))
		Generator.Write(""" CssClass=""")
		Generator.Write(Generator.Table.FindCustomParamWithDefault("ViewOkButtonStyle", "ButtonStyle"))
		Generator.WriteLine("""></asp:Button>")

		If viewPrintButton = True Then
			' The Print button is a server-side HTML input rather than an asp:Button. Its class
			' and caption default to "ButtonStyle" and "Print".
			Generator.Write("<input type=""button"" title=""Print this record"" id=""cmdPrint"" runat=""server"" class=""")
			Generator.Write(Generator.Table.FindCustomParamWithDefault("ViewPrintButtonStyle", "ButtonStyle"))
			Generator.Write(""" name=""cmdPrint"" value=""")
			Generator.Write(Generator.Table.FindCustomParamWithDefault("ViewPrintButtonText", "Print"))
			Generator.WriteLine("""/>")
		End If
		Generator.Write(Generator.CodePreservationRegion("ExtraButtons"))
		Generator.WriteLine("")
		Generator.WriteLine("<br/>")
		Generator.WriteLine("</asp:Content>")

	End Sub

	''' <summary>
	''' Scans the generator's table list linearly and returns True on the first table whose name
	''' equals tblname. It returns False for an empty list.
	''' </summary>
	Public Function TableExists(ByVal tblname As String, ByVal tbls As ADOTables) As Boolean
		Dim t As ADOTable
		For Each t In tbls
			If t.TableName = tblname Then Return True
		Next
		Return False
	End Function

	''' <summary>
	''' Counts the child relationships that would produce a grid, using the same nested conditions
	''' as the grid loop in GenerateCode. If the two drift apart, the ChildTabs wrapper and the
	''' grids would no longer match.
	''' </summary>
	Public Function HasChildrenCheck(ByRef Generator As SchemaGenerator) As Boolean
		Dim CountGrids As Integer = 0
		For Each R As ADORelationship In Generator.Table.ChildRelationships
			If TableExists(R.FKTableName, Generator.Tables) Then
				Dim CustomParamNode As String = R.FindCustomParam("SelectRelationship")
				If Generator.GetXMLElement(CustomParamNode, "RelationshipSelect", "True") = "True" And R.FKTable.PKColumns.Count > 0 Then
					If Generator.GetXMLElement(CustomParamNode, "RelationshipChildCollection", "True") = "True" Then
						If Generator.GetXMLElement(CustomParamNode, "RelationshipChildTabControl") = "Show As Grid" Then
							CountGrids = CountGrids + 1
						End If
					End If
				End If
			End If
		Next
		' Any count of one or more yields True; zero qualifying relationships yields False.
		If CountGrids > 0 Then
			HasChildrenCheck = True
		Else
			HasChildrenCheck = False
		End If
	End Function
End Class
