Option Strict Off
Option Explicit On
Imports System.Text
''' <summary>
''' Generates the C# source of a web service class for one table as text written through the
''' generator. The class forwards load, add, update and delete calls to the table's Business class,
''' and wraps each call in the catch clauses built by StandardCatchBlock.
''' </summary>
Public Class Template
  ''' <summary>
  ''' Reads the wizard parameters and the current Generator.Table, then writes the file from top to
  ''' bottom: header comment, using lines, the class and its constructor, each optional method
  ''' group, and the closing braces. Each Write call appends to the current output line and each
  ''' WriteLine ends it, so the pieces of one generated line must be written in order before the
  ''' WriteLine that closes them.
  ''' </summary>
  Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)

    Dim dbPrefix As String
    Dim frameworkException As Boolean
    Dim CatchString As String
    ' The Description custom parameter falls back to the table name. It goes through EscapedCS
    ' because it is written between the quotes of each WebMethod Description attribute, while the
    ' XML doc comments below use the raw table name. For the customer table in the tests this
    ' gives Our customers.
    Dim EscapedDescription As String = Generator.EscapedCS(Generator.Table.FindCustomParamWithDefault("Description", Generator.Table.TableName))

    ' The client name is shortened only so that StandardCatchBlock can test it. SqlClient becomes
    ' Sql and SqlServerCe becomes SqlCe. Any other value passes through unchanged and, like Sql,
    ' gets the ArgumentException and Exception pair of catch clauses.
    dbPrefix = Generator.Parameters("ADONETDatabaseClient")

    If dbPrefix = "SqlClient" Then dbPrefix = "Sql"
    If dbPrefix = "SqlServerCe" Then dbPrefix = "SqlCe"

    ' A missing FrameworkException parameter counts as False. When it is True, Load, LoadAll and
    ' Update also get a default return written after their catch clauses.
    frameworkException = Generator.ParametersBooleanWithDefault("FrameworkException", False)

    'Set up CatchBlock:
    CatchString = StandardCatchBlock(Generator.Parameters("Namespace"), dbPrefix, Generator.ParametersBooleanWithDefault("FrameworkException", False))

    Dim theDate As New DateTime
    theDate = DateTime.Today
    ' Padding with 20 spaces and then cutting to 20 characters makes the name exactly 20
    ' characters wide: ann becomes ann plus 17 spaces, and a longer name is cut short. With the
    ' 11-character dd-MMM-yyyy date and the 10 spaces after it, Initial release therefore starts
    ' at a fixed column in every header.
    Dim userName As String = Generator.Parameters("UserName") & "                    "
    userName = userName.Substring(0, 20)

    Generator.WriteLine("// ===============================================================================")
    Generator.Write("// Class Name:   ")
    Generator.Write(Generator.Table.PascalCaseName)
    Generator.WriteLine("WebService.cs")
    Generator.WriteLine("//")
    Generator.Write("// Project Name: ")
    Generator.Write(Generator.Parameters("SystemDescription"))
    Generator.WriteLine("")
    Generator.WriteLine("//")
    Generator.Write("// Description:  Web Service Class to Access the  ")
    Generator.Write(Generator.Table.TableName)
    Generator.WriteLine(" table.")
    Generator.WriteLine("// ===============================================================================")
    Generator.WriteLine("//")
    Generator.WriteLine("// Date         Build#  By                   Modifications")
    Generator.WriteLine("// ===============================================================================")
    Generator.Write("// ")
    Generator.Write(theDate.ToString("dd-MMM-yyyy"))
    Generator.Write("          ")
    Generator.Write(userName)
    Generator.WriteLine(" Initial release")
    Generator.WriteLine("//")
    Generator.WriteLine("// ===============================================================================")
    Generator.WriteLine("")
    Generator.WriteLine("using System;")
    Generator.WriteLine("using System.Collections;")
    Generator.WriteLine("using System.ComponentModel;")
    Generator.WriteLine("using System.Data;")
    Generator.WriteLine("using System.Diagnostics;")
    Generator.WriteLine("using System.Web;")
    Generator.WriteLine("using System.Web.Services;")
    Generator.WriteLine("using System.Xml;")
    ' Builds the business layer namespace as Namespace, a dot, then BLNamespace, so Orders.Web and
    ' Business give using Orders.Web.Business;.
    Generator.Write("using ")
    Generator.Write(Generator.Parameters("Namespace"))
    Generator.Write(".")
    Generator.Write(Generator.Parameters("BLNamespace"))
    Generator.WriteLine(";")
    ' This namespace is needed only for the ExceptionPolicy call that StandardCatchBlock writes
    ' when FrameworkException is set.
    If Generator.ParametersBoolean("FrameworkException") Then
      Generator.WriteLine("using Microsoft.Practices.EnterpriseLibrary.ExceptionHandling;")
    End If
    Generator.WriteLine("")
    Generator.Write("namespace ")
    Generator.Write(Generator.Parameters("Namespace"))
    Generator.WriteLine("")
    Generator.WriteLine("{")
    Generator.WriteLine("	/// <summary>")
    Generator.Write("	/// This web service has the ability to insert, update, delete and retrieve records in the ")
    Generator.Write(Generator.Table.TableName)
    Generator.WriteLine(" table")
    Generator.WriteLine("	/// </summary>")
    Generator.WriteLine("	[WebService(Namespace=""http://tempuri.org/webservices/"")] ")
    ' The class is written as partial, so further members of the same class can live in another C#
    ' file.
    Generator.Write("	public partial class ")
    Generator.Write(Generator.Table.PascalCaseName)
    Generator.WriteLine("WebService : System.Web.Services.WebService")
    Generator.WriteLine("	{")
    Generator.WriteLine("")
    Generator.WriteLine("		/// <summary>")
    Generator.WriteLine("		/// Public contructor")
    Generator.WriteLine("		/// </summary>")
    Generator.Write("		public ")
    Generator.Write(Generator.Table.PascalCaseName)
    Generator.WriteLine("WebService()")
    Generator.WriteLine("		{")
    Generator.WriteLine("		}")
    Generator.WriteLine("")
    Generator.WriteLine("		#region Load Methods")
    Dim Column, PKColumn As PelnoBex.SchemaHandler.SchemaHandlerADO.ADOColumn
    Dim sep As String
    ' The Get, GetFromSQL and AddNew methods are written unless their parameter is set false.
    ' Update and Delete are written only when their parameter is set true.
    If Generator.ParametersBooleanWithDefault("GetMethodAvailable", True) Then
      Generator.WriteLine("")
      Generator.WriteLine("		/// <summary>")
      Generator.Write("		/// Loads a single record from the ")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine(" table.")
      Generator.WriteLine("		/// </summary>")
      Generator.WriteLine("		/// <remarks>")
      Generator.Write("		/// Loads a single record from the ")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine(" table based on the given key values.")
      Generator.WriteLine("		/// </remarks>")
      ' Writes one param doc per key column, in the same order as the parameter list written
      ' below.
      For Each PKColumn In Generator.Table.PKColumns
        Generator.Write("		/// <param name=""")
        Generator.Write(PKColumn.PascalCaseName)
        Generator.Write(""">")
        Generator.Write(PKColumn.ColumnName)
        Generator.WriteLine(" Parameter</param>")
      Next
      Generator.WriteLine("		/// <param name=""withChildren"">true if child records should be loaded, false otherwise</param>")
      Generator.WriteLine("		/// <returns>The Entity object retrieved</returns>")
      Generator.Write("		[WebMethod(Description=""Loads a single record from the ")
      Generator.Write(EscapedDescription)
      Generator.WriteLine(" table based on the given key values"")]")
      Generator.Write("		public ")
      Generator.Write(Generator.Parameters("DLNamespace"))
      Generator.Write(".")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.WriteLine("Entity Load(")
      ' sep is empty before the first parameter and a comma afterwards, so commas fall only
      ' between parameters. withChildren takes the current sep, so with no key columns it is the
      ' only parameter and has no leading comma. For the key customer_id the list is string
      ' CustomerId, then , bool withChildren. Every key is typed string.
      sep = ""
      For Each PKColumn In Generator.Table.PKColumns
        Generator.Write("			")
        Generator.Write(sep)
        Generator.Write("string ")
        Generator.Write(PKColumn.PascalCaseName)
        Generator.WriteLine("")
        sep = ", "
      Next
      Generator.Write("			")
      Generator.Write(sep)
      Generator.WriteLine("bool withChildren")
      Generator.WriteLine("		)")
      Generator.WriteLine("		{")
      Generator.WriteLine("			try")
      Generator.WriteLine("			{")
      ' Passes the connection string name, built as ConnectionNameDefault plus ConnectionString,
      ' then the keys in the order of the parameter list. OrdersConnection with key CustomerId
      ' gives return CustomerBusiness.Load("OrdersConnectionConnectionString", CustomerId,
      ' withChildren);.
      Generator.Write("				return ")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.Write("Business.Load(""")
      Generator.Write(Generator.Table.ConnectionNameDefault)
      Generator.Write("ConnectionString""")
      For Each Column In Generator.Table.PKColumns
        Generator.Write(", ")
        Generator.Write(Column.PascalCaseName)
      Next
      Generator.WriteLine(", withChildren);")
      Generator.WriteLine("			}")
      ' StandardCatchBlock ends with the last closing brace and no newline, so the WriteLine after
      ' it ends that line.
      Generator.Write(CatchString)
      Generator.WriteLine("")
      If frameworkException Then
        Generator.WriteLine("			return null;")
      End If
      Generator.WriteLine("		}")
    End If
    If Generator.ParametersBooleanWithDefault("GetFromSQLMethodAvailable", True) Then
      Generator.WriteLine("")
      Generator.WriteLine("		/// <summary>")
      Generator.Write("		/// Loads all the records in the ")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine(" table filtered by the where clause.")
      Generator.WriteLine("		/// </summary>")
      Generator.WriteLine("		/// <remarks>")
      Generator.Write("		/// Loads all the records in the ")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine(" table based on the given SQL Where Clause.")
      Generator.WriteLine("		/// </remarks>")
      Generator.WriteLine("		/// <param name=""WhereClause"">SQL where clause</param>")
      Generator.WriteLine("		/// <returns>An array of the Entity objects retreived</returns>")
      Generator.Write("		[WebMethod(Description=""Loads all the records in the ")
      Generator.Write(EscapedDescription)
      Generator.WriteLine(" table based on the given SQL Where Clause"")]")
      ' The WhereClause string is handed to the business layer exactly as the caller sends it.
      Generator.WriteLine("		public ArrayList LoadAll(string WhereClause)")
      Generator.WriteLine("		{")
      Generator.WriteLine("			try")
      Generator.WriteLine("			{")
      Generator.Write("				return ")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.Write("Business.LoadAll(""")
      Generator.Write(Generator.Table.ConnectionNameDefault)
      Generator.WriteLine("ConnectionString"", WhereClause);")
      Generator.WriteLine("			}")
      Generator.Write(CatchString)
      Generator.WriteLine("")
      If frameworkException Then
        Generator.WriteLine("			return null;")
      End If
      Generator.WriteLine("		}")
    End If
    Generator.WriteLine("		#endregion Load Methods")
    If Generator.ParametersBooleanWithDefault("AddMethodAvailable", True) Then
      Generator.WriteLine("")
      Generator.WriteLine("		#region Add New Methods")
      Generator.WriteLine("")
      Generator.WriteLine("		/// <summary>")
      Generator.Write("		/// Adds a new record to the ")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine(" table")
      Generator.WriteLine("		/// </summary>")
      Generator.WriteLine("		/// <param name=""obj"">The Entity object to add</param>")
      ' With an identity column, AddNew documents and returns the new key as a string; without
      ' one, AddNew is void.
      If Generator.Table.HasIdentityColumn Then
        Generator.WriteLine("		/// <returns>The identity of the record created</returns>")
      End If
      Generator.Write("		[WebMethod(Description=""Adds a new record to the ")
      Generator.Write(EscapedDescription)
      Generator.WriteLine(" table"")]")
      If Generator.Table.HasIdentityColumn Then
        Generator.Write("		public string AddNew(")
        Generator.Write(Generator.Parameters("DLNamespace"))
        Generator.Write(".")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.WriteLine("Entity obj)")
      Else
        Generator.Write("		public void AddNew(")
        Generator.Write(Generator.Parameters("DLNamespace"))
        Generator.Write(".")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.WriteLine("Entity obj)")
      End If
      Generator.WriteLine("		{")
      Generator.WriteLine("			try")
      Generator.WriteLine("			{")
      Generator.WriteLine("				// Add a new record through the Business Layer class:")
      Generator.Write("				")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.Write("Business.AddNew(""")
      Generator.Write(Generator.Table.ConnectionNameDefault)
      Generator.WriteLine("ConnectionString"", obj);")
      ' A return statement is written for each auto-increment column, reading that column from obj
      ' after the AddNew call. A column whose PascalCaseName is CustomerId gives return
      ' obj.CustomerId.ToString();.
      For Each Column In Generator.Table.Columns
        If Column.IsAutoIncrement Then
          Generator.Write("				return obj.")
          Generator.Write(Column.PascalCaseName)
          Generator.WriteLine(".ToString();")
        End If
      Next
      Generator.WriteLine("			}")
      Generator.Write(CatchString)
      Generator.WriteLine("")
      If Generator.Table.HasIdentityColumn Then
        Generator.WriteLine("			return String.Empty;")
      End If
      Generator.WriteLine("		}")
      Generator.WriteLine("		#endregion Add New Methods")
    End If
    If Generator.ParametersBooleanWithDefault("UpdateMethodAvailable", False) Then
      Generator.WriteLine("")
      Generator.WriteLine("		#region Update Methods")
      Generator.WriteLine("")
      Generator.WriteLine("		/// <summary>")
      Generator.Write("		/// Updates an existing record in the '")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine("' table")
      Generator.WriteLine("		/// </summary>")
      Generator.WriteLine("		/// <param name=""obj"">The Entity object to update</param>")
      Generator.WriteLine("		/// <returns>true if the update was successful, false otherwise</returns>")
      Generator.Write("		[WebMethod(Description=""Update an existing record in the '")
      Generator.Write(EscapedDescription)
      Generator.WriteLine("' table"")]")
      Generator.Write("		public bool Update(")
      Generator.Write(Generator.Parameters("DLNamespace"))
      Generator.Write(".")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.WriteLine("Entity obj)")
      Generator.WriteLine("		{")
      Generator.WriteLine("			try")
      Generator.WriteLine("			{")
      Generator.WriteLine("				// Update the existing record through the Business Layer class:")
      Generator.Write("				")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.Write("Business.Update(""")
      Generator.Write(Generator.Table.ConnectionNameDefault)
      Generator.WriteLine("ConnectionString"", obj);")
      ' True is reached only when the business call returns without throwing.
      Generator.WriteLine("				return true;")
      Generator.WriteLine("			}")
      Generator.Write(CatchString)
      Generator.WriteLine("")
      If frameworkException Then
        Generator.WriteLine("			return false;")
      End If
      Generator.WriteLine("		}")
      Generator.WriteLine("")
      Generator.WriteLine("		#endregion Update Methods")
    End If
    If Generator.ParametersBooleanWithDefault("DeleteMethodAvailable", False) Then
      Generator.WriteLine("")
      Generator.WriteLine("		#region Delete Methods")
      Generator.WriteLine("")
      Generator.WriteLine("		/// <summary>")
      Generator.Write("		/// Deletes the record with the provided key values from the '")
      Generator.Write(Generator.Table.TableName)
      Generator.WriteLine("' table")
      Generator.WriteLine("		/// </summary>")
      Generator.WriteLine("		/// <param name=""obj"">The Entity object to delete</param>")
      Generator.Write("		[WebMethod(Description=""Delete a single record from the '")
      Generator.Write(EscapedDescription)
      Generator.WriteLine("' table by entering a valid primary key"")]")
      Generator.Write("		public void Delete(")
      Generator.Write(Generator.Parameters("DLNamespace"))
      Generator.Write(".")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.WriteLine("Entity obj)")
      Generator.WriteLine("		{")
      Generator.WriteLine("			try")
      Generator.WriteLine("			{")
      Generator.Write("				")
      Generator.Write(Generator.Table.PascalCaseName)
      Generator.Write("Business.Delete(""")
      Generator.Write(Generator.Table.ConnectionNameDefault)
      Generator.WriteLine("ConnectionString"", obj);")
      Generator.WriteLine("			}")
      Generator.Write(CatchString)
      Generator.WriteLine("")
      ' Delete is void, so nothing needs to follow the catch clauses.
      Generator.WriteLine("		}")
      Generator.WriteLine("		#endregion Delete Methods")
    End If
    ' Closes the class and the namespace braces opened near the top of the file.
    Generator.WriteLine("	}")
    Generator.WriteLine("}")
  End Sub

  ''' <summary>
  ''' Returns the text of two catch clauses, indented three tabs, for pasting after a generated try
  ''' block. The more specific exception type always comes first, because C# rejects a catch clause
  ''' placed after one for its base type. Each clause rethrows with a bare throw, which keeps the
  ''' original stack trace.
  ''' </summary>
  Public Function StandardCatchBlock(ByVal ProjectNamespace As String, ByVal DbPrefix As String, ByVal FrameworkException As Boolean) As String

    Dim theCatchString As New StringBuilder

    ' For SqlCe, both clauses publish the exception through ExceptionPublisher and rethrow;
    ' ProjectNamespace and FrameworkException are not used on this branch.
    If DbPrefix = "SqlCe" Then
      theCatchString.Append("			catch (System.Data.SqlServerCe.SqlCeException ex)" & Environment.NewLine)
      theCatchString.Append("			{" & Environment.NewLine)
      theCatchString.Append("				ExceptionPublisher.PublishEx(ex, true);" & Environment.NewLine)
      theCatchString.Append("				throw;" & Environment.NewLine)
      theCatchString.Append("			}" & Environment.NewLine)
      theCatchString.Append("			catch (Exception ex)" & Environment.NewLine)
      theCatchString.Append("			{" & Environment.NewLine)
      theCatchString.Append("				ExceptionPublisher.PublishEx(ex, true);" & Environment.NewLine)
      theCatchString.Append("				throw;" & Environment.NewLine)
      theCatchString.Append("			}")
    Else
      theCatchString.Append("			catch (ArgumentException ex)" & Environment.NewLine)
      theCatchString.Append("			{" & Environment.NewLine)
      theCatchString.Append("				" & ProjectNamespace & "ExceptionProcessor.ProcessException(ex);" & Environment.NewLine)
      ' With FrameworkException, the policy result is read, but both the rethrow branch and the
      ' line after it throw. The clause therefore never falls through to code after the try, and
      ' the tests check exactly these lines.
      If FrameworkException Then
        theCatchString.Append("				bool rethrow = ExceptionPolicy.HandleException(ex, ""Global Policy"");" & Environment.NewLine)
        theCatchString.Append("				if (rethrow)" & Environment.NewLine)
        theCatchString.Append("				{" & Environment.NewLine)
        theCatchString.Append("					throw;" & Environment.NewLine)
        theCatchString.Append("				}" & Environment.NewLine)
        theCatchString.Append("				throw;" & Environment.NewLine)
      Else
        theCatchString.Append("				throw;" & Environment.NewLine)
      End If
      theCatchString.Append("			}" & Environment.NewLine)
      ' This clause repeats the same handling for every exception that is not an
      ' ArgumentException.
      theCatchString.Append("			catch (Exception ex)" & Environment.NewLine)
      theCatchString.Append("			{" & Environment.NewLine)
      theCatchString.Append("				" & ProjectNamespace & "ExceptionProcessor.ProcessException(ex);" & Environment.NewLine)
      If FrameworkException Then
        theCatchString.Append("				bool rethrow = ExceptionPolicy.HandleException(ex, ""Global Policy"");" & Environment.NewLine)
        theCatchString.Append("				if (rethrow)" & Environment.NewLine)
        theCatchString.Append("				{" & Environment.NewLine)
        theCatchString.Append("					throw;" & Environment.NewLine)
        theCatchString.Append("				}" & Environment.NewLine)
        theCatchString.Append("				throw;" & Environment.NewLine)
      Else
        theCatchString.Append("				throw;" & Environment.NewLine)
      End If
      ' No newline follows this last brace; the caller writes one.
      theCatchString.Append("			}")
    End If
    Return theCatchString.ToString()

  End Function

End Class
