' Writes the C# source of a Settings class to the SchemaGenerator passed in. GenerateCode first
' emits a header, the namespace and an empty constructor, then one static connection string
' property for each connection item. SplitString cuts each item's encrypted connection string into
' chunks. Those chunks are embedded as StringBuilder appends, followed by a call that decrypts the
' joined text at runtime. The ADONETDatabaseClient parameter picks which encrypted form is
' embedded.
Option Strict Off
Option Explicit On

Imports PelnoBex.BaseServices.Generator
Imports PelnoBex.SchemaHandler.SchemaHandlerADO
Imports System.Collections
Imports System.Text

Public Class Template

#Region " Code Generator "

    ''' <summary>
    ''' Output order is exactly the order of the Write and WriteLine calls, so moving a call moves
    ''' text in the generated file; Write adds no line break, so one line can be built from several
    ''' pieces.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As SchemaGenerator)

        ' Padding with twenty spaces and then keeping the first twenty characters fixes the By
        ' column at twenty wide: "ann" becomes "ann" plus 17 spaces, and a longer name is cut to
        ' twenty characters.
        Dim UserName As String = Generator.Parameters("UserName") + "                    "
        UserName = UserName.Substring(0, 20)

        Generator.WriteLine("// ===============================================================================")
        Generator.WriteLine("// Class Name:   Settings")
        Generator.WriteLine("//")
        Generator.Write("// Project Name: ")
        Generator.Write(Generator.Parameters("SystemDescription"))
        Generator.WriteLine("")
        Generator.WriteLine("//")
        Generator.WriteLine("// Description:  Accessor class for application settings stored in the database")
        Generator.WriteLine("// ===============================================================================")
        Generator.WriteLine("//")
        Generator.WriteLine("// Date         Build#  By                   Modifications")
        Generator.WriteLine("// ===============================================================================")
        Generator.Write("// ")
        Generator.Write(Date.Today.ToString("dd-MMM-yyyy"))
        Generator.Write("          ")
        Generator.Write(UserName)
        Generator.WriteLine(" Initial release")
        Generator.WriteLine("//")
        Generator.WriteLine("// ===============================================================================")
        Generator.WriteLine("using System;")
        Generator.WriteLine("using System.Diagnostics;")
        Generator.WriteLine("using System.Text;")
        Generator.WriteLine("")
        Generator.Write("namespace ")
        Generator.Write(Generator.Parameters("NameSpace"))
        ' The generated class goes in the configured namespace with .NUnit appended.
        Generator.WriteLine(".NUnit")
        Generator.WriteLine("{")
        Generator.WriteLine("	/// <summary>")
        Generator.WriteLine("	/// Summary description for Settings.")
        Generator.WriteLine("	/// </summary>")
        Generator.WriteLine("	public class Settings")
        Generator.WriteLine("	{")
        Generator.WriteLine("		/// <summary>")
        Generator.WriteLine("		/// Settings constructor")
        Generator.WriteLine("		/// </summary>")
        Generator.WriteLine("		public Settings()")
        Generator.WriteLine("		{")
        Generator.WriteLine("			//")
        Generator.WriteLine("			// TODO: Add constructor logic here")
        Generator.WriteLine("			//")
        Generator.WriteLine("		}")

        Dim ConnectionItem As ConnectionItem
        Dim ConnectionStringSplit As String
        Dim ConnectionStringSplitEnc As String
        Dim ConnectionStringsSplit As ArrayList

        ' Each item yields one property named ConnectionNameDefault plus ConnectionString; with no
        ' items the class has only the constructor.
        For Each ConnectionItem In Generator.ConnectionItems
            Generator.WriteLine("")
            Generator.WriteLine("		/// <summary>")
            Generator.Write("		/// ")
            Generator.Write(ConnectionItem.ConnectionNameDefault)
            Generator.WriteLine(" Connection string parameter")
            Generator.WriteLine("		/// </summary>")
            Generator.Write("		public static string ")
            Generator.Write(ConnectionItem.ConnectionNameDefault)
            Generator.WriteLine("ConnectionString")
            Generator.WriteLine("		{")
            Generator.WriteLine("			get")
            Generator.WriteLine("			{")

            ' Only the value OleDb selects ConnectionString1Encrypted; any other value takes the
            ' SqlClient-specific encrypted string, and the emitted code around it is the same in
            ' both branches.
            If Generator.Parameters("ADONETDatabaseClient") = "OleDb" Then
                ConnectionStringsSplit = SplitString(ConnectionItem.ConnectionString1Encrypted)

                Generator.WriteLine("				StringBuilder strEncConStr = new StringBuilder();")

                ' Each chunk becomes its own verbatim-literal Append line, so no emitted literal
                ' exceeds 500 characters, and the StringBuilder rejoins the chunks in order at
                ' runtime.
                For Each ConnectionStringSplitEnc In ConnectionStringsSplit
                    Generator.Write("				strEncConStr.Append(@""")
                    Generator.Write(ConnectionStringSplitEnc)
                    Generator.WriteLine(""");")
                Next

                ' The generated getter decrypts the rejoined text with key.bin and iv.bin, found
                ' under the ResourceFullPath value fixed here when the code is generated.
                Generator.WriteLine("				string strConStr = Catalytic.Framework.Cryptography.SecurityUtils.DecryptConnectionString(")
                Generator.WriteLine("					strEncConStr.ToString(),")
                Generator.Write("					@""")
                Generator.Write(Generator.Parameters("ResourceFullPath"))
                Generator.WriteLine(""", ""key.bin"", ""iv.bin"");")
            Else
                ConnectionStringsSplit = SplitString(ConnectionItem.ConnectionString1SqlClientEncrypted)

                Generator.WriteLine("				StringBuilder strEncConStr = new StringBuilder();")

                For Each ConnectionStringSplit In ConnectionStringsSplit
                    Generator.Write("				strEncConStr.Append(@""")
                    Generator.Write(ConnectionStringSplit)
                    Generator.WriteLine(""");")
                Next

                Generator.WriteLine("				string strConStr = Catalytic.Framework.Cryptography.SecurityUtils.DecryptConnectionString(")
                Generator.WriteLine("					strEncConStr.ToString(),")
                Generator.Write("					@""")
                Generator.Write(Generator.Parameters("ResourceFullPath"))
                Generator.WriteLine(""", ""key.bin"", ""iv.bin"");")
            End If
            ' strConStr is declared in whichever branch was emitted, so both share this return.
            Generator.WriteLine("				return strConStr;")
            Generator.WriteLine("			}")
            Generator.WriteLine("		}")
        Next
        Generator.WriteLine("	}")
        Generator.WriteLine("}")

    End Sub

#End Region

    ''' <summary>
    ''' Cuts the input into consecutive pieces of at most 500 characters, keeping their order: 1200
    ''' characters give pieces of 500, 500 and 200. An empty string returns an empty list, and
    ''' Nothing fails at the Length check.
    ''' </summary>
    Public Function SplitString(ByVal InputString As String) As ArrayList

        Dim strSplit As String
        Dim SplitLength As Integer
        Dim OutputArray As New ArrayList

        Do While InputString.Length > 0

            If InputString.Length > 500 Then
                SplitLength = 500
            Else
                SplitLength = InputString.Length
            End If
            strSplit = InputString.Substring(0, SplitLength)
            OutputArray.Add(strSplit)
            ' Removing the piece just taken shortens the input on each pass, which ends the loop
            ' once it is empty.
            InputString = InputString.Remove(0, SplitLength)
        Loop

        Return OutputArray

    End Function

End Class
