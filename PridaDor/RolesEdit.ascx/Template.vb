' Writes the markup of an ASP.NET user control through the SchemaGenerator. It starts with a
' Control directive built from the PageLanguage, PageSuffix and Namespace parameters, then adds a
' fixed table with a scrollable panel that holds a repeater of checkboxes. Each checkbox binds to
' RoleName and IsChecked, so any data bound to the repeater must expose both members.
Imports System.IO

Imports PelnoBex.SchemaHandler.SchemaHandlerADO
Imports PelnoBex.BaseServices

Public Class Template

    REM This is the only method that will be called by your template.  Put all methods after this one.
    Public Sub GenerateCode(ByRef Generator As SchemaGenerator)

        '************************************************************************
        '****            Creates the ascx file for the user control     		****
        '************************************************************************
        Generator.Write("<%@ Control Language=""" & Generator.Parameters("PageLanguage") & """ AutoEventWireup=""false"" CodeFile=""RolesEdit.ascx." & Generator.Parameters("PageSuffix") & """ Inherits=""" & Generator.Parameters("Namespace") & ".RolesEdit"" TargetSchema=""http://schemas.microsoft.com/intellisense/ie5"" %>" & vbCrLf)
        ' The directive above ends with its own vbCrLf, so the table starts on a fresh line.
        Generator.WriteLine("<table style=""border: 1px solid silver; height: 120px; width:180px;"" cellpadding=""0"" cellspacing=""0"">")
        Generator.WriteLine(vbTab & "<tr class=""callOutStyleLowLeftPadding"" style=""height:1px;"">")
        Generator.WriteLine(vbTab & vbTab & "<td valign=""top"">")
        Generator.WriteLine(vbTab & vbTab & vbTab & "<asp:literal id=""Literal1"" runat=""server"" text=""Roles"" />")
        Generator.WriteLine(vbTab & vbTab & "</td>")
        Generator.WriteLine(vbTab & "</tr>")
        Generator.WriteLine(vbTab & "<tr valign=""top"">")
        Generator.WriteLine(vbTab & vbTab & "<td class=""userDetailsWithFontSize"" style=""height:100%;"">")
        ' The table has a fixed height and this cell fills it, so auto scrollbars let a long role
        ' list scroll inside the panel instead of enlarging the table.
        Generator.WriteLine(vbTab & vbTab & vbTab & "<asp:panel runat=""server"" id=""RolesPanel"" scrollbars=""auto"">")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<asp:label runat=""server"" id=""SelectRolesLabel"" text=""Select the required roles:"" />")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<br/>")
        ' The code-behind finds these controls by the IDs CheckBoxRepeater and CheckBoxRole, so
        ' renaming any ID here means renaming it there too.
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<asp:repeater runat=""server"" id=""CheckBoxRepeater"">")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<itemtemplate>")
        ' The attribute values use single quotes because the binding expressions contain double
        ' quotes, which are written doubled in the VB string.
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:checkbox runat=""server"" id=""CheckBoxRole"" text='<%#DataBinder.Eval(Container.DataItem, ""RoleName"")%>' checked='<%#DataBinder.Eval(Container.DataItem, ""IsChecked"")%>'/>")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<br/>")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</itemtemplate>")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "</asp:repeater>")
        Generator.WriteLine(vbTab & vbTab & vbTab & "</asp:panel>")
        Generator.WriteLine(vbTab & vbTab & "</td>")
        Generator.WriteLine(vbTab & "</tr>")
        ' The vbTab prefixes only indent the output, so the closing tags must still match the
        ' openings above.
        Generator.WriteLine("</table>")

    End Sub

End Class
