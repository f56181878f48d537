Imports System.IO
Imports Npgsql
Imports PelnoBex.BaseServices.ConnectionItem
Imports PelnoBex.BaseServices.Generator
Imports PelnoBex.BaseServices.Parameters
Imports PelnoBex.BaseServices.Security
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

''' <summary>
''' A schema of the test database, read as the wizard reads it: a customer table with an identity key
''' (its name column described as Name &amp; "nick"), its order lines (a foreign key to it), a view of
''' the active customers, and a note table with no primary key. Runs a template part's own source file
''' through the generator.
''' </summary>
Public Class TemplateFixture
    Public ReadOnly ConnectionString As String
    Public ReadOnly SchemaName As String = "s" & Guid.NewGuid().ToString("N")
    Public ReadOnly Schema As SchemaReader

    Public Sub New()
        Dim testDatabase As String = Environment.GetEnvironmentVariable("PELNOBEX_TEST_DB")
        Using connection As New NpgsqlConnection(testDatabase)
            connection.Open()
            Call New NpgsqlCommand("CREATE SCHEMA " & SchemaName & "; SET search_path = " & SchemaName & ";" &
                "CREATE TABLE customer (customer_id integer GENERATED ALWAYS AS IDENTITY PRIMARY KEY, name varchar(40) NOT NULL, active boolean, joined timestamp);" &
                "CREATE TABLE order_line (order_line_id integer PRIMARY KEY, customer_id integer REFERENCES customer, amount numeric(10,2));" &
                "CREATE TABLE note (body text);" &
                "CREATE VIEW active_customer AS SELECT customer_id, name FROM customer WHERE active", connection).ExecuteNonQuery()
        End Using
        ConnectionString = testDatabase & ";Search Path=" & SchemaName
        ParamCache.InitCache()
        Schema = New SchemaReader()
        Schema.ReadSchema(New ConnectionItem With {.ConnectionName = "Orders", .ConnectionNameDefault = "OrdersConnection", .ConnectionString1 = ConnectionString})
        Schema.Tables.Find(Function(table) table.TableName = "customer").Columns.Find(Function(column) column.ColumnName = "name").AddCustomParam("Description", "Name & ""nick""")
    End Sub

    ''' <summary>
    ''' The lines that the template of the part writes for the table (none for a project-level
    ''' template), with the settings given besides the common ones; Nothing when it writes no file.
    ''' </summary>
    Public Function Generate(part As String, templateFile As String, Optional tableName As String = Nothing, Optional settings As String()() = Nothing) As String()
        ParamCache.InitCache()
        Dim params As WizardParams = ParamCache.GlobalWizardParams
        For Each setting As String() In New String()() {
                New String() {"UserName", "ann"}, New String() {"SystemDescription", "Order desk"}, New String() {"Namespace", "Orders.Web"},
                New String() {"BLNamespace", "Business"}, New String() {"DLNamespace", "Data"}, New String() {"ADONETDatabaseClient", "SqlClient"},
                New String() {"PageLanguage", "VB"}, New String() {"PageSuffix", "vb"}, New String() {"WebServicesDir", "WS"},
                New String() {"LocalDirectory", "/tmp/Orders"}, New String() {"ResourceFullPath", "/tmp/Orders/Resources"}}
            params.AddCustomParam(setting(0), setting(1))
        Next
        For Each setting As String() In If(settings, New String()() {})
            params.AddCustomParam(setting(0), setting(1))
        Next
        params.AddCustomParam("Orders", SchemaName, "customer", "Description", "Our customers")
        Dim keyFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        SecurityHelper.CreateKeyFiles(keyFile, Build.Extension_Key, Build.Extension_IV)
        params.AddCustomParam(Build.Key_File, keyFile)
        ' The connection as the connection page stores it.
        ConnectionItemHelper.SaveToDataSet("Orders", "OrdersConnection", "", True, False, False, False, False, False, False, False, ConnectionItemHelper.GetConnectionsDataSet(),
            "", "", "", ConnectionString, "", "", "", "", "", "", "", "")
        ' The template folder that the generator looks in first.
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "PelnoBex.sln"))
            root = Path.GetDirectoryName(root)
        Loop
        params.AddCustomParam(App.Resources.StringTable.TextAt24334Len48(), Path.Combine(root, part))

        SchemaCache.ADOSchemaReader = Schema
        SchemaCache.GlobalEntities = New Entities(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Entities.xml"))
        Dim generator As New SchemaGenerator()
        If tableName IsNot Nothing Then
            generator.Table = generator.Tables.Find(Function(table) table.TableName = tableName)
        End If
        LastGenerator = generator
        Dim output As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        generator.ExecuteTemplate(Nothing, Nothing, "", templateFile, output, False, False, False)
        Return If(File.Exists(output), File.ReadAllLines(output), Nothing)
    End Function

    ''' <summary>
    ''' The generator of the last template run.
    ''' </summary>
    Public LastGenerator As SchemaGenerator
End Class
