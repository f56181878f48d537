' Generates an HTML help page for the screen that views a single record of one table, writing it
' line by line through the SchemaGenerator passed in. GenerateCode takes the table's description,
' emits the page head, heading and intro, then fills a two-column table with one row per column, a
' fixed row for the OK button and, when the table has child relationships, a row per child table.
' TableExists supports that last step by finding a child table by name in the generator's table
' list. All output goes through Generator.Write and WriteLine, so the order of the calls is the
' order of the markup.
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

Public Class Template
    ''' <summary>
    ''' Reads Generator.Table for the title, columns and relationships, and Generator.Tables for the
    ''' child lookup, so both must be populated before this is called.
    ''' </summary>
    Sub GenerateCode(ByRef Generator As SchemaGenerator)
        Dim column As ADOColumn, fieldName As String, tableDescription As String

        ' Write out the start of the html file

        tableDescription = Generator.EscapedXML(Generator.Table.FindCustomParamWithDefault("Description", Generator.Table.TableName))
        Generator.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
        Generator.WriteLine("<html>")
        Generator.WriteLine("<head>")
        Generator.Write("<title>Help for ")
        ' tableDescription is escaped once and reused in the title, the heading and the intro
        ' sentence, so all three always show the same text.
        Generator.Write(tableDescription)
        Generator.WriteLine(" view screen</title>")
        Generator.WriteLine("<meta name=""GENERATOR"" content=""Microsoft Visual Studio .NET 7.1"">")
        Generator.WriteLine("<meta name=ProgId content=VisualStudio.HTML>")
        Generator.WriteLine("<meta name=Originator content=""Microsoft Visual Studio .NET 7.1"">")
        Generator.WriteLine("<link href=""help.css"" type=""text/css"" rel=""stylesheet"">")
        Generator.WriteLine("</head>")
        Generator.WriteLine("<body>")

        Generator.Write("<h1>")
        Generator.Write(tableDescription)
        Generator.WriteLine(" view screen</h1>")

        Generator.Write("This screen allows viewing a single record from the ")
        Generator.Write(tableDescription)
        Generator.WriteLine(" table.")
        Generator.WriteLine("<br/>")
        Generator.WriteLine("<br/>")

        ' Write out the field descriptions

        Generator.WriteLine("<table border=""0"" cellspacing=""0"" cellpadding=""0"">")
        Generator.WriteLine("  <tr>")
        Generator.WriteLine("    <td>")
        Generator.WriteLine("      <h2>Description of fields within this screen</h2>")

        Generator.WriteLine("      <table>")

        ' Each column's label is its Description custom parameter, or its ColumnName when none is
        ' set, escaped once and used in both cells. For example, a column named Qty with no
        ' description gives the label "Qty:" and the text "This shows the current value for the
        ' Qty field."
        For Each column In Generator.Table.Columns
            fieldName = Generator.EscapedXML(column.FindCustomParamWithDefault("Description", column.ColumnName))
            Generator.WriteLine(vbTab & "<tr valign=""top"">")
            Generator.WriteLine(vbTab & vbTab & "<td class=""FieldName"">")
            Generator.Write(vbTab & vbTab & vbTab)
            Generator.Write(fieldName)
            Generator.WriteLine(":")
            Generator.WriteLine(vbTab & vbTab & "</td>")
            Generator.WriteLine(vbTab & vbTab & "<td class=""FieldDescription"">")
            Generator.Write(vbTab & vbTab & vbTab & "This shows the current value for the ")
            Generator.Write(fieldName)
            Generator.WriteLine(" field. " & vbTab & vbTab)
            Generator.WriteLine(vbTab & vbTab & "</td>")
            Generator.WriteLine(vbTab & "</tr>")
        Next

        ' A row to seperate the above field descriptions from the toolbar descriptions
        Generator.WriteLine(vbTab & "<tr valign=""top"">")
        ' A single cell spanning both columns holds the rule, so the separator lines up across the
        ' label and description columns.
        Generator.WriteLine(vbTab & vbTab & "<td colspan=""2""><hr></td>")
        Generator.WriteLine(vbTab & "</tr>")

        ' The OK row does not depend on the schema and is written even when the table has no
        ' columns.
        Generator.WriteLine(vbTab & "<tr valign=""top"">")
        Generator.WriteLine(vbTab & vbTab & "<td class=""FieldName"">")
        Generator.WriteLine(vbTab & vbTab & vbTab & "OK:")
        Generator.WriteLine(vbTab & vbTab & "</td>")
        Generator.WriteLine(vbTab & vbTab & "<td class=""FieldDescription"">")
        Generator.WriteLine(vbTab & vbTab & vbTab & "Use this button to return to previous screen")
        Generator.WriteLine(vbTab & vbTab & "</td>" & vbTab & vbTab)
        Generator.WriteLine(vbTab & "</tr>")


        ' Now output child table descriptions if there are any

        If Generator.Table.ChildRelationships.Count > 0 Then

            ' A row to seperate the above field descriptions from the lookup list which appear below
            Generator.WriteLine(vbTab & "<tr valign=""top"">")
            Generator.WriteLine(vbTab & vbTab & "<td colspan=""2""><hr></td>")
            Generator.WriteLine(vbTab & "</tr>")

            ' Write out descriptions for the children if they have already been generated...
            ' Check to see if childs generated yet.

            Dim rel As ADORelationship

            ' The separator above is written once whenever any relationship exists, even if none
            ' of the child tables turns out to be known.
            For Each rel In Generator.Table.ChildRelationships
                ' A child gets a row only when its foreign-key table is present in
                ' Generator.Tables. Relationships to other tables are skipped without output,
                ' apart from the tab line below.
                If TableExists(rel.FKTableName, Generator.Tables) Then
                    Generator.WriteLine(vbTab & "<tr valign=""top"">")
                    Generator.WriteLine(vbTab & vbTab & "<td class=""FieldName"">")
                    Generator.Write(vbTab & vbTab & vbTab)
                    ' Child rows are labelled with PascalCaseFKTableName as it stands, not with a
                    ' description parameter as the column rows are.
                    Generator.Write(rel.PascalCaseFKTableName)
                    Generator.WriteLine(" grid:")
                    Generator.WriteLine(vbTab & vbTab & "</td>")
                    Generator.WriteLine(vbTab & vbTab & "<td class=""FieldDescription"">")
                    Generator.Write(vbTab & vbTab & vbTab & "This grid will display any related records from the '")
                    Generator.Write(rel.PascalCaseFKTableName)
                    Generator.WriteLine("' table.")
                    Generator.WriteLine(vbTab & vbTab & "</td>" & vbTab & vbTab)
                    Generator.WriteLine(vbTab & "</tr>")
                End If
                ' This tab-only line is written once for every relationship, whether or not a row
                ' was produced for it.
                Generator.WriteLine(vbTab)

            Next
        End If

        Generator.WriteLine(vbTab)

        Generator.WriteLine("</table>")
        Generator.WriteLine("</body>")
        Generator.WriteLine("</html>")

    End Sub

    ''' <summary>
    ''' Does a linear scan and returns True at the first table whose TableName equals tblname. It
    ''' returns False when no table matches, including when tbls is empty.
    ''' </summary>
    Function TableExists(ByVal tblname As String, ByVal tbls As ADOTables) As Boolean
        Dim tbl As ADOTable


        For Each tbl In tbls
            If tbl.TableName = tblname Then
                Return True
            End If
        Next

        Return False

    End Function


End Class
