' Emits the markup of an ASP.NET user control that shows a tree of lookup entries in a popup
' dialog and passes the chosen entry back to the window that opened it. GenerateCode writes its
' output through the generator one call at a time, so the text appears in the same order as the
' calls. Three generator parameters are spliced in: the code-file suffix, the page language and
' the namespace that holds the TreePopup class. The emitted script keeps the last clicked node in
' two page-level variables, and the OK button copies them onto the dialog argument object before
' closing.
Imports PelnoBex.BaseServices.Generator
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

Public Class Template
	Public Sub GenerateCode(ByRef Generator As SchemaGenerator)
		' Do Not Modify These Variables.
		Dim schema = Generator.Schema
		Dim dataSet = Generator.Schema.DataSet

		' The directive is built from pieces, and doubled quotes in VB strings become single
		' quotes in the output; with PageSuffix "vb" and Namespace "App", the result reads
		' CodeFile="TreePopup.ascx.vb" … Inherits="App.TreePopup".
		Generator.Write("<%@ Control CodeFile=""TreePopup.ascx.")
		Generator.Write(Generator.Parameters("PageSuffix"))
		Generator.Write(""" Language=""")
		Generator.Write(Generator.Parameters("PageLanguage"))
		Generator.Write(""" AutoEventWireup=""false"" Inherits=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(".TreePopup"" %>")
		Generator.Write("<%@ Import Namespace=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(""" %>")
		Generator.WriteLine("<script type=""text/javascript"">")
		Generator.WriteLine("  <!--")
		' RowId and RowDesc start undefined, so cmdOK_onclick shows the alert until treeonclick
		' has stored a selection.
		Generator.WriteLine(vbTab & vbTab & "var RowId;")
		Generator.WriteLine(vbTab & vbTab & "var RowDesc;")
		Generator.WriteLine("    function cmdOK_onclick()")
		Generator.WriteLine("    {")
		Generator.WriteLine(vbTab & vbTab & vbTab & "if (!RowId)")
		Generator.WriteLine(vbTab & vbTab & vbTab & "{")
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "alert(""You haven't selected an item yet!"");")
		Generator.WriteLine(vbTab & vbTab & vbTab & "}")
		Generator.WriteLine(vbTab & "    else")
		Generator.WriteLine(vbTab & "    {" & vbTab & "    ")
		' window.dialogArguments is the object the opener passed to the modal dialog. Writing ID
		' and Desc onto it and setting returnValue to "OK" is how the result reaches the caller.
		Generator.WriteLine("        var eObject = window.dialogArguments;")
		Generator.WriteLine(vbTab & vbTab & "    eObject.ID = RowId;")
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "eObject.Desc = RowDesc;")
		Generator.WriteLine("")
		Generator.WriteLine(vbTab & vbTab & "    window.returnValue = ""OK"";      " & vbTab & vbTab)
		Generator.WriteLine(vbTab & vbTab & "    window.close();")
		Generator.WriteLine(vbTab & "    }")
		Generator.WriteLine("    }")
		' The emitted function records the id and description it is given, and any error while
		' storing them is swallowed by the empty catch.
		Generator.WriteLine(vbTab & vbTab & "function treeonclick(Id, Desc)")
		Generator.WriteLine(vbTab & vbTab & "{")
		Generator.WriteLine(vbTab & vbTab & vbTab & "try")
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{" & vbTab & vbTab & vbTab & vbTab & vbTab)
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "RowId = Id;")
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "RowDesc = Desc;")
		Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
		Generator.WriteLine(vbTab & vbTab & vbTab & "catch (error) {}" & vbTab)
		Generator.WriteLine(vbTab & vbTab & "}")
		Generator.WriteLine(vbTab & "//-->")
		Generator.WriteLine("</script>")
		Generator.WriteLine("")
		' A hidden server-side input that the control's code-behind can read and set.
		Generator.WriteLine("<input type=""hidden"" runat=""server"" id=""DisplayFieldColumn"" />")
		Generator.WriteLine("<div style=""padding: 4px; width: 95%; height: 95%;"">")
		Generator.WriteLine(vbTab & "<div>")
		Generator.WriteLine(vbTab & vbTab & "<asp:Label id=""lblSystemError"" runat=""server"" ForeColor=""red"" CssClass=""ErrorMessage""></asp:Label>")
		Generator.WriteLine(vbTab & "</div>")
		Generator.WriteLine(vbTab & "<div>")
		Generator.WriteLine(vbTab & vbTab & "<asp:Label id=""lblCaption"" runat=""server"" Font-Bold=""True"" Height=""21px"">Select a lookup:</asp:Label>")
		Generator.WriteLine(vbTab & "</div>")
		' The <%= %> block is written literally, so Settings.NavBodyColor is evaluated when the
		' generated control renders, not when this code runs.
		Generator.WriteLine(vbTab & "<div style=""margin-top: 10px; overflow: auto; height: 525px; width: 330px; background-color: <%=Settings.NavBodyColor%>;")
		Generator.WriteLine(vbTab & vbTab & "border: 1px solid silver;"">")
		Generator.WriteLine(vbTab & vbTab & "<asp:TreeView id=""tvwPopup"" runat=""server"" NodeStyle-Font-Names=""verdana"" NodeStyle-Font-Size=""8pt""")
		Generator.WriteLine(vbTab & vbTab & vbTab & "NodeStyle-ForeColor=""blue"" HoverNodeStyle-ForeColor=""red"" SelectedNodeStyle-ForeColor=""blue""")
		' With view state disabled, the tree's nodes are not kept across postbacks.
		Generator.WriteLine(vbTab & vbTab & vbTab & "SelectedNodeStyle-Font-Bold=""true"" EnableViewState=""False"" ShowLines=""True"" >")
		Generator.WriteLine(vbTab & vbTab & vbTab & "<HoverNodeStyle ForeColor=""Red"" />")
		Generator.WriteLine(vbTab & vbTab & vbTab & "<SelectedNodeStyle Font-Bold=""True"" ForeColor=""Blue"" />")
		Generator.WriteLine(vbTab & vbTab & vbTab & "<NodeStyle Font-Names=""verdana"" Font-Size=""8pt"" ForeColor=""Blue"" />")
		Generator.WriteLine(vbTab & vbTab & "</asp:TreeView>")
		Generator.WriteLine(vbTab & vbTab & "<asp:Label id=""lblNoneFound"" runat=""server"" Font-Size=""11pt"" Font-Names=""Arial"" Width=""264px""")
		Generator.WriteLine(vbTab & vbTab & vbTab & "Height=""56px"" Visible=""False"">No entries found.</asp:Label>")
		Generator.WriteLine(vbTab & "</div>")
		Generator.WriteLine(vbTab & "<div style=""margin-top: 20px"">")
		' OK acts only in the browser through cmdOK_onclick, while Add is an asp:Button and
		' therefore posts back to the server.
		Generator.WriteLine(vbTab & vbTab & "<input id=""cmdOK"" type=""button"" value=""OK"" name=""cmdOK"" runat=""server"" class=""ButtonStyle"" onclick=""return cmdOK_onclick()"" />")
		Generator.WriteLine(vbTab & vbTab & "<asp:Button id=""cmdAdd"" runat=""server"" CssClass=""ButtonStyle"" Text=""Add"" />")
		Generator.WriteLine(vbTab & vbTab & "<input class=""ButtonStyle"" id=""cmdCancel"" onclick=""return CloseScreen()"" type=""button"" value=""Cancel"" name=""cmdCancel"" runat=""server"" />")
		' An empty literal that gives the code-behind a place to write script into the rendered
		' page.
		Generator.WriteLine(vbTab & vbTab & "<asp:Literal id=""ScriptHolder"" runat=""server"" />")
		Generator.WriteLine(vbTab & "</div>")
		Generator.WriteLine("</div>")
	End Sub
End Class
