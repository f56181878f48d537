' Writes an HTML help page for one table's edit screen through the SchemaGenerator passed in,
' emitting markup strictly in page order with Write and WriteLine calls. GenerateCode reads
' table-level custom parameters for the title text and for whether delete wording appears, then
' walks the table's columns and writes one row per visible field, choosing the help sentence from
' that column's display settings. After the fixed Update, Delete and Cancel rows, it lists child
' relationships whose foreign-key table is found in the generator's table set, using TableExists
' for that lookup. All output goes to the one generator, so the order of calls is the order of the
' page.
Imports Microsoft.VisualBasic
Imports System
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

''' <summary>
''' Holds no fields; everything it needs comes from the generator argument on each call.
''' </summary>
Public Class Template

''' <summary>
''' The generator supplies the current table (Table), the full table set (Tables), the output writer
''' and the XML helpers, and the whole page is written in a single pass.
''' </summary>
Public Sub GenerateCode(ByRef Generator As SchemaGenerator)

    ' Delete wording is on unless the table's EditDeleteButton parameter says otherwise, and the
    ' same flag gates both the intro sentence and the Delete row near the end, so the two stay in
    ' step.
    Dim blnDelete As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("EditDeleteButton", True)
    ' The description falls back to the table name and is passed through EscapedXML once, then
    ' reused in the title, heading and intro; for example, a table named Orders with no
    ' Description gives the title "Help for Orders edit screen".
    Dim tabledescription As String = Generator.EscapedXML(Generator.Table.FindCustomParamWithDefault("Description", Generator.Table.TableName))

    Generator.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
    Generator.WriteLine("<html>")
    Generator.WriteLine("<head>")
    Generator.Write("<title>Help for ")
    Generator.Write(tabledescription)
    Generator.WriteLine(" edit screen</title>")
    Generator.WriteLine("<meta name=""GENERATOR"" content=""Microsoft Visual Studio .NET 7.1"">")
    Generator.WriteLine("<meta name=ProgId content=VisualStudio.HTML>")
    Generator.WriteLine("<meta name=Originator content=""Microsoft Visual Studio .NET 7.1"">")
    Generator.WriteLine("<link href=""help.css"" type=""text/css"" rel=""stylesheet"">")
    Generator.WriteLine("</head>")
    Generator.WriteLine("<body>")
    Generator.Write("<h1>")
    Generator.Write(tabledescription)
    Generator.WriteLine(" edit screen</h1>")
    Generator.Write("This screen allows adding/editing records from the ")
    Generator.Write(tabledescription)
    Generator.WriteLine(" table.")
    If blnDelete Then
    Generator.WriteLine("<br/>")
    Generator.Write("It also allows the deletion of records from the ")
    Generator.Write(tabledescription)
    Generator.WriteLine(" table via the delete button.")
    End If
    Generator.WriteLine("<br/>")
    Generator.WriteLine("<br/>")
    ' The two-column table opened inside this cell receives every field row, the button rows and
    ' the relationship rows that follow.
    Generator.WriteLine("<table border=""0"" cellspacing=""0"" cellpadding=""0"">")
    Generator.WriteLine("  <tr>")
    Generator.WriteLine("    <td>")
    Generator.WriteLine("      <h2>Description of fields within this screen</h2>")
    Generator.WriteLine("      <table>")
    Generator.WriteLine("      	<tr valign=""top"">")
    ' The first row spans both columns and explains the red asterisk that required fields get
    ' below.
    Generator.WriteLine("					<td colspan=""2""><span class=""ReqField"">* Indicates required field</span></td>")
    Generator.WriteLine("				</tr>  ")

    ' Reassigned for each column; it holds the upper-cased EditSelect value, so the checks against
    ' HIDDEN and DISPLAY ONLY do not depend on how the parameter was cased.
    Dim SelectCol As String
    For Each ColumnData As ADOColumn In Generator.Table.Columns

        SelectCol = ColumnData.FindCustomParam("EditSelect").ToUpper
        ' The per-column description falls back to the column name and is escaped the same way as
        ' the table description.
        Dim strColumnDescription As String = Generator.EscapedXML(ColumnData.FindCustomParamWithDefault("Description", ColumnData.ColumnName))
        ' ColumnDisplayType holds an XML fragment that GetXMLElement reads single elements from;
        ' the ControlType and DateControl values taken from it pick the help sentence further
        ' down.
        Dim xmlColumnDisplayType As String = ColumnData.FindCustomParam("ColumnDisplayType")
        Dim strControlType As String = Generator.GetXMLElement(xmlColumnDisplayType, "ControlType")
        Dim strLookupTable As String = Generator.GetXMLElement(xmlColumnDisplayType, "LookupTable")
        Dim strLookupColumn As String = Generator.GetXMLElement(xmlColumnDisplayType, "LookupColumn")
        Dim strDateControl As String = Generator.GetXMLElement(xmlColumnDisplayType, "DateControl")

        ' Columns marked HIDDEN get no row at all, while every other column, including
        ' display-only ones, gets a name cell and a description cell.
        If Not SelectCol = "HIDDEN" Then

            Generator.WriteLine("			<tr valign=""top"">")
            Generator.WriteLine("				<td class=""FieldName"">")
            Generator.Write("					")
            Generator.Write(strColumnDescription)
            Generator.WriteLine(":")
            ' The asterisk is written only when the column disallows nulls, is not shown as a
            ' label and is not display-only; for example, a NOT NULL column with EditSelect
            ' "Display Only" gets none, because SelectCol becomes DISPLAY ONLY.
            If Not ColumnData.AllowDBNull And Not ColumnData.DefaultControlType = "label" And Not SelectCol = "DISPLAY ONLY" Then
                Generator.WriteLine("<font color=""red"">*</font>")
            End If
            Generator.WriteLine("				</td>")
            Generator.WriteLine("				<td class=""FieldDescription"">")
            ' Branch order matters: a DatePicker default control type is tested first, so a date
            ' column's ControlType element is never consulted; the ControlType values come next,
            ' and the checkbox, text and textarea default types are reached only when ControlType
            ' matched none of them.
            If ColumnData.DefaultControlType = "DatePicker" Then
                ' DateControl chooses among calendar, date picker and time picker wording, with a
                ' plain-textbox sentence when the element is absent or holds any other value.
                If strDateControl = "Calendar" Then
                    Generator.WriteLine("			Use the checkbox to denote that you wish to enter a date using the calendar.")
                    Generator.WriteLine("			<br/>")
                    Generator.Write("			Use the calendar to specify the date for the ")
                    Generator.Write(strColumnDescription)
                    Generator.WriteLine(" field.")
                ElseIf strDateControl = "DatePicker" Then
                    Generator.Write("			Use the textbox or else click the date picker icon to display the calendar in order to specify the date for the ")
                    Generator.Write(strColumnDescription)
                    Generator.WriteLine(" field. ")
                    Generator.WriteLine("			<br/>")
                    Generator.WriteLine("			The date must have the following syntax: 'dd/mm/yyyy'.")
                ElseIf strDateControl = "TimePicker" Then
                    Generator.WriteLine("			Use the dropdown boxes to enter the required time.")
                Else
                    Generator.Write("			Use the textbox in order to specify the date for the ")
                    Generator.Write(strColumnDescription)
                    Generator.WriteLine(" field. ")
                    Generator.WriteLine("			<br/>")
                    Generator.WriteLine("			The date must have the following syntax: 'dd/mm/yyyy'.")
                End If
            ElseIf strControlType = "NumericUpDown" Then
                Generator.Write("			Use the up and down arrows to increment or decrement the number, or entrer the number directly into the textbox for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
            ElseIf strControlType = "Rating" Then
                Generator.Write("			Click on the number of stars that represents the rating to give the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
            ElseIf strControlType = "DropDown" Then
                Generator.Write("			Use the dropdown in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
            ElseIf strControlType = "Popup" Then
                Generator.WriteLine("		")
                Generator.Write("			Click the lookup icon in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")

            ElseIf strControlType = "CheckBox" Then
                Generator.Write("			Use the checkbox in order to specify the required choice for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")

            ElseIf strControlType = "ListBox" Then
                Generator.Write("			Use the listbox in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
            ElseIf strControlType = "RadioButton" Then
            ElseIf strControlType = "TextBox" Then
                Generator.Write("			Use the textbox in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")

            ElseIf ColumnData.DefaultControlType = "checkbox" Then
                Generator.Write("			Use the checkbox in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")

            ElseIf ColumnData.DefaultControlType = "text" Then
                Generator.Write("			Use the textbox in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
                If Not ColumnData.AllowDBNull Then
                    Generator.Write("			<br/>The '")
                    Generator.Write(strColumnDescription)
                    Generator.WriteLine("' field cannot be left blank")
                End If
                If ColumnData.IsNumeric Then
                    If ColumnData.IsDecimal Then
                        Generator.Write("			<br/>The '")
                        Generator.Write(strColumnDescription)
                        Generator.WriteLine("' field must be a number")
                    Else
                        Generator.Write("			<br/>The '")
                        Generator.Write(strColumnDescription)
                        Generator.WriteLine("' field must be a integer")
                    End If
                End If

            ElseIf ColumnData.DefaultControlType = "textarea" Then
                Generator.Write("			Use the textbox in order to specify the required entry for the ")
                Generator.Write(strColumnDescription)
                Generator.WriteLine(" field. 		")
                If Not ColumnData.AllowDBNull Then
                    Generator.Write("			<br/>The '")
                    Generator.Write(strColumnDescription)
                    Generator.WriteLine("' field cannot be left blank")
                End If
            End If
            ' Closes the description cell and row for every non-hidden column, whichever branch
            ' ran, including when no branch matched and the cell is left empty.
            Generator.WriteLine("		</td>")
            Generator.WriteLine("	</tr>")
        End If
    Next


    ' A ruled row separates the field rows from the button rows; Update and Cancel are always
    ' listed, and Delete only under the same flag as the intro sentence.
    Generator.WriteLine("	<tr valign=""top"">")
    Generator.WriteLine("		<td colspan=""2""><hr></td>")
    Generator.WriteLine("	</tr>")
    Generator.WriteLine("	<tr valign=""top"">")
    Generator.WriteLine("		<td class=""FieldName"">")
    Generator.WriteLine("			Update:")
    Generator.WriteLine("		</td>")
    Generator.WriteLine("		<td class=""FieldDescription"">")
    Generator.WriteLine("			Use this button to save your changes to this record.")
    Generator.WriteLine("		</td>		")
    Generator.WriteLine("	</tr>")

    If blnDelete Then
        Generator.WriteLine("	<tr valign=""top"">")
        Generator.WriteLine("		<td class=""FieldName"">")
        Generator.WriteLine("			Delete:")
        Generator.WriteLine("		</td>")
        Generator.WriteLine("		<td class=""FieldDescription"">")
        Generator.WriteLine("			Use this button to delete the current record.")
        Generator.WriteLine("		</td>		")
        Generator.WriteLine("	</tr>")
    End If
    Generator.WriteLine("	<tr valign=""top"">")
    Generator.WriteLine("		<td class=""FieldName"">")
    Generator.WriteLine("			Cancel:")
    Generator.WriteLine("		</td>")
    Generator.WriteLine("		<td class=""FieldDescription"">")
    Generator.WriteLine("			Use this button to cancel this change and return to previous screen")
    Generator.WriteLine("		</td>		")
    Generator.WriteLine("	</tr>")

    ' The relationship section appears only when the table has child relationships, and its
    ' separator row is written once even if TableExists rejects every relationship.
    If Generator.Table.ChildRelationships.Count > 0 Then
        Generator.WriteLine("	")
        Generator.WriteLine("	<tr valign=""top"">")
        Generator.WriteLine("		<td colspan=""2""><hr></td>")
        Generator.WriteLine("	</tr>")
        For Each Relationship As ADORelationship In Generator.Table.ChildRelationships
            ' Only relationships whose foreign-key table is in the generator's table set get a
            ' row, but the blank line after this If is written for each relationship either way.
            If TableExists(Relationship.FKTableName, Generator.Tables) Then
                Generator.WriteLine("	<tr valign=""top"">")
                Generator.WriteLine("		<td class=""FieldName"">")
                Generator.Write("			")
                ' The grid label uses the PascalCase foreign-key table name rather than a
                ' Description parameter, and it is written without going through EscapedXML.
                Generator.Write(Relationship.PascalCaseFKTableName)
                Generator.WriteLine(" grid:")
                Generator.WriteLine("		</td>")
                Generator.WriteLine("		<td class=""FieldDescription"">")
                Generator.Write("			This grid will display any related records from the '")
                Generator.Write(Relationship.PascalCaseFKTableName)
                Generator.WriteLine("' table.")
                Generator.WriteLine("		</td>		")
                Generator.WriteLine("	</tr>")
            End If
            Generator.WriteLine("	")
        Next
    End If
    Generator.WriteLine("</table>")
    Generator.WriteLine("</body>")
    Generator.WriteLine("</html>")
End Sub


''' <summary>
''' A linear scan comparing each TableName with the = operator; it returns True at the first match
''' and False when nothing matches or the collection is empty.
''' </summary>
Function TableExists(ByVal tblname As String, ByVal tbls As ADOTables) As Boolean
    Dim table As ADOTable
    For Each table In tbls

        If table.TableName = tblname Then
            Return True
        End If
    Next
    Return False
End Function


End Class
