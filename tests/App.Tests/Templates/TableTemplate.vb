Imports PelnoBex.SchemaHandler.SchemaHandlerADO

Public Class Template
    ''' <summary>
    ''' Writes the table's name with the schema's table count, then one line per column giving its
    ''' name and default control type.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As SchemaGenerator)
        Generator.WriteLine("Table " & Generator.Table.PascalCaseName & " of " & Generator.Schema.Tables.Count)
        For Each Column As ADOColumn In Generator.Table.Columns
            Generator.WriteLine(Column.ColumnName & " " & Column.DefaultControlType)
        Next
    End Sub
End Class
