' Generates the VB code-behind for a per-table web-service frame page and registers a menu entry
' for that page. GenerateCode builds the page name and description and calls AddMenuRecord first.
' It then writes a header comment block, the imports and a Page class through the shared
' Generator, in the order the lines should appear. The generated page sets its tab text on the
' first request, and on postback it redirects to a hidden-field target only when IsLocalUrl
' accepts it. AddMenuRecord builds the menu's required-field list from column settings, using
' IsTableSelfReferenced to skip some columns.
Imports PelnoBex.BaseServices
Imports PelnoBex.BaseServices.Generator
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

Public Class Template
    Public Sub GenerateCode(ByRef Generator As SchemaGenerator)
        Dim WebServiceFrameName As String
        Dim Description As String


        ' For a table whose PascalCaseName is Order, the page name becomes
        ' OrderWebServiceFrame.aspx.
        WebServiceFrameName = Generator.Table.PascalCaseName + "WebServiceFrame.aspx"
        ' Falls back to the table name when there is no Description custom parameter, and passes
        ' the result through EscapedXML. The same value is used for the menu entry and for the tab
        ' text literal written below.
        Description = Generator.EscapedXML(Generator.Table.FindCustomParamWithDefault("Description", Generator.Table.TableName))
        ' Registration happens before any code is written, and AddMenuRecord swallows its own
        ' exceptions, so code generation still continues if registration fails.
        AddMenuRecord(Generator, Description, WebServiceFrameName)

        '**************************************************************************
        '*  Class:      WebServiceFrame.aspx.cs
        '*  System:     <System Description>
        '*  Author:     <User Name>
        '*  Date:       <Current Date>
        '*  Purpose:    Displays the Web Service
        '**************************************************************************
        Generator.WriteLine("'**************************************************************************")
        Generator.Write("'*  Class:      ")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.WriteLine("WebServiceFrame.aspx.cs")

        Generator.Write("'*  System:     ")
        Generator.Write(Generator.Parameters("SystemDescription"))
        Generator.WriteLine("")

        Generator.Write("'*  Author:     ")
        Generator.Write(Generator.Parameters("UserName"))
        Generator.WriteLine("")

        Generator.Write("'*  Date:       ")
        ' Uses today's date, so the generated header changes from day to day.
        Generator.Write(DateTime.Today.ToString("dd-MMM-yyyy"))
        Generator.WriteLine("")

        Generator.Write("'*  Purpose:    Displays the ")
        Generator.Write(Generator.Table.TableName)
        Generator.WriteLine(" Web Service")


        Generator.WriteLine("'**************************************************************************")
        Generator.WriteLine("Imports System ")
        Generator.WriteLine("Imports System.Web.UI.HtmlControls ")
        Generator.Write("Imports ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.Write(".")
        Generator.Write(Generator.Parameters("BLNameSpace"))
        Generator.WriteLine("")

        Generator.Write("Namespace ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.WriteLine("")
        Generator.WriteLine("")
        Generator.Write("	Public Class ")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.WriteLine("WebServiceFrame")

        Generator.WriteLine("		Inherits System.Web.UI.Page")

        Generator.WriteLine("		Protected hNavTo As System.Web.UI.HtmlControls.HtmlInputHidden")

        Generator.Write("		Protected PageGroupTabs1 As ")
        Generator.Write(Generator.Parameters("NameSpace"))
        Generator.WriteLine(".PageGroupTabs")

        Generator.WriteLine("")
        Generator.WriteLine("		Public Sub New()")

        ' The constructor hooks Init, and Page_Init calls InitializeComponent, which hooks Load.
        ' Page_Load is reached only through this chain.
        Generator.WriteLine("			AddHandler Page.Init, AddressOf Page_Init")

        Generator.WriteLine("		End Sub")

        Generator.WriteLine("")
        Generator.WriteLine("		Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)")

        Generator.WriteLine("			If Not Page.IsPostBack Then")

        ' Description is placed between double quotes as a VB string literal.
        Generator.Write("				PageGroupTabs1.TabText = """)
        Generator.Write(Description)
        Generator.WriteLine("""")

        Generator.WriteLine("			End If")

        ' AndAlso short-circuits, so the Nothing checks guard the Length test and the IsLocalUrl
        ' call. A redirect happens only on postback with a non-empty target.
        Generator.WriteLine("			If IsPostBack AndAlso Not (hNavTo Is Nothing) AndAlso Not (hNavTo.Value Is Nothing) AndAlso Not (hNavTo.Value.Length = 0) AndAlso IsLocalUrl(hNavTo.Value) Then")

        Generator.WriteLine("				Response.Redirect(hNavTo.Value)")

        Generator.WriteLine("			End If")

        Generator.WriteLine("		End Sub")

        Generator.WriteLine("")
        Generator.WriteLine("		Private Shared Function IsLocalUrl(ByVal url As String) As Boolean")
        Generator.WriteLine("			Dim target As String = url.Trim()")
        Generator.WriteLine("			Dim absolute As Uri = Nothing")
        Generator.WriteLine("			For Each c As Char In target")
        Generator.WriteLine("				If Char.IsControl(c) Then")
        Generator.WriteLine("					Return False")
        Generator.WriteLine("				End If")
        Generator.WriteLine("			Next")
        Generator.WriteLine("			If target.StartsWith(""/"") OrElse target.StartsWith(""\"") Then")
        Generator.WriteLine("				Return target.Length = 1 OrElse (target.Chars(1) <> ""/""c AndAlso target.Chars(1) <> ""\""c)")
        Generator.WriteLine("			End If")
        Generator.WriteLine("			Return Not Uri.TryCreate(target, UriKind.Absolute, absolute)")
        Generator.WriteLine("		End Function")

        Generator.WriteLine("")
        Generator.WriteLine("		Protected Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs)")

        Generator.WriteLine("			InitializeComponent()")

        Generator.WriteLine("		End Sub")

        Generator.WriteLine("")
        Generator.WriteLine("		Protected Sub InitializeComponent()")

        Generator.WriteLine("			AddHandler Me.Load, AddressOf Me.Page_Load")

        Generator.WriteLine("		End Sub")

        Generator.WriteLine("	End Class")

        Generator.WriteLine("End Namespace")
    End Sub 'GenerateCode


    Public Sub AddMenuRecord(ByRef Generator As SchemaGenerator, ByVal Description As String, ByVal PageName As String)
        Dim Column As ADOColumn
        Dim ListLoadStateXML As String = ""
        Dim RequiredFields As String = ""
        Dim SourceTable As String = ""
        Dim SourceColumn As String = ""
        Dim MenuId As String
        Dim MenuEntity As EntityDomain

        ' Any exception in this block ends registration with no menu record and no error reported.
        Try
            For Each Column In Generator.Table.Columns
                ' Each column's ListLoadState custom parameter is treated as XML, and the state
                ' source table and column are read from it.
                ListLoadStateXML = Column.FindCustomParam("ListLoadState")
                SourceTable = Generator.GetXMLElement(ListLoadStateXML, "StateSourceTable")
                SourceColumn = Generator.GetXMLElement(ListLoadStateXML, "StateSourceColumn")
                ' Only the exact string True enables the filter. Each accepted pair is appended as
                ' Table.Column followed by a comma.
                If Generator.GetXMLElement(ListLoadStateXML, "EnableMenuFilter") = "True" Then
                    If Not IsTableSelfReferenced(Generator, SourceTable, SourceColumn) = True Then
                        RequiredFields = RequiredFields + SourceTable + "." + SourceColumn + ","
                    End If
                End If
            Next
            ' Removes the trailing comma, so Sales.Customer.CustomerId, becomes
            ' Sales.Customer.CustomerId. An empty list stays empty.
            If RequiredFields.Length > 1 Then
                RequiredFields = RequiredFields.Substring(0, RequiredFields.Length - 1)
            End If

            ' The menu id comes from the global MENU entity lookup and becomes the first argument
            ' of the menu record.
            MenuEntity = Generator.GlobalEntities.GetEntity("MENU", 104)
            MenuId = MenuEntity.GetAttribute("MenuId")

            ' The page path is built from the WebServicesDir parameter, a backslash and the page
            ' name. The required-field list is passed last.
            Generator.AddMenuRecord(MenuId, Description, "treeview\File32.gif", Generator.Table.ConnectionName, Generator.Parameters("NameSpace"), True,
                Generator.Parameters("WebServicesDir") + "\" + PageName, RequiredFields)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any child relationship of the current table has a schema-qualified
    ''' foreign-key table equal to TableName and its first relationship column's primary-key column
    ''' equals ColumnName. Only column Item(0) is compared, and the loop checks every relationship
    ''' without exiting early.
    ''' </summary>
    Public Function IsTableSelfReferenced(ByRef Generator As SchemaGenerator, ByVal TableName As String, ByVal ColumnName As String) As Boolean
        Dim Relationship As PelnoBex.SchemaHandler.SchemaHandlerADO.ADORelationship
        Dim RelationshipColumn As PelnoBex.SchemaHandler.SchemaHandlerADO.ADORelationshipColumn
        Dim _result As Boolean = False

        For Each Relationship In Generator.Table.ChildRelationships
            If Relationship.FKSchema & "." & Relationship.FKTableName = TableName Then
                RelationshipColumn = Relationship.RelationshipColumns.Item(0)
                If RelationshipColumn.PKColumnName = ColumnName Then
                    _result = True
                End If
            End If
        Next
        IsTableSelfReferenced = _result
    End Function
End Class 'Template
