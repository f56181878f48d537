' Emits the markup of an ASP.NET page whose only visible content is a tree lookup user control
' inside one server form. GenerateCode produces the page as a single sequence of Write and
' WriteLine calls, so the order of the calls is the order of the output. Three generator
' parameters fill the page directive and the import. Everything inside the "<%= %>" blocks is
' written as plain text, so those Settings expressions are evaluated only when the generated page
' is served, not while this template runs.
Option Strict Off
Option Explicit On
Imports System.Web
Imports PelnoBex.SchemaHandler
Imports PelnoBex.BaseServices

Public Class Template

	''' <summary>
	''' Generator is passed ByRef, but the reference is never reassigned here; it is only used to
	''' read parameters and write text.
	''' </summary>
	Public Sub GenerateCode(ByRef Generator As SchemaHandlerADO.SchemaGenerator)
		' Write leaves the line open so each parameter value lands inside its quoted attribute,
		' and WriteLine closes the directive. For example, with PageSuffix set to "vb" the
		' CodeFile attribute becomes TreePopupPage.aspx.vb.
		Generator.Write("<%@ Page language=""")
		Generator.Write(Generator.Parameters("PageLanguage"))
		Generator.Write(""" CodeFile=""TreePopupPage.aspx.")
		Generator.Write(Generator.Parameters("PageSuffix"))
		Generator.Write(""" AutoEventWireup=""false"" Inherits=""")
		' The same Namespace parameter qualifies the Inherits class and is imported again below,
		' so unqualified names in the page's inline expressions can come from that namespace.
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(".TreePopupPage"" %>")
		' Registers the control used in the body under the tag Include:TreePopup, and the relative
		' Src means TreePopup.ascx is resolved next to the generated page.
		Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""TreePopup"" Src=""TreePopup.ascx"" %>")
		Generator.Write("<%@ Import Namespace=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(""" %>")
		Generator.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
		Generator.WriteLine("<html xmlns=""http://www.w3.org/1999/xhtml"">")
		Generator.WriteLine("	<head runat=""server"">")
		Generator.WriteLine("		<title>Tree Lookup Page</title>")
		Generator.WriteLine("		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"" />")
		Generator.WriteLine("		<meta content=""C#"" name=""CODE_LANGUAGE"" />")
		Generator.WriteLine("		<meta content=""JavaScript"" name=""vs_defaultClientScript"" />")
		Generator.WriteLine("		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"" />")
		Generator.WriteLine("		<base target=""_self"" />")
		Generator.WriteLine("		<link href=""~/_css/Default.css"" type=""text/css"" rel=""stylesheet"" />")
		Generator.WriteLine("		<style TYPE=""text/css"" media=""screen""> ")
		Generator.WriteLine("			<!-- ")
		' Doubled quotes are VB escapes for single quotes in the output. The button image names
		' combine tab style and colour scheme at request time, and the long variant only adds a
		' -long suffix.
		Generator.WriteLine("				.ButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>.gif""); margin-top:0px; background-position: top left; <%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
		Generator.WriteLine("				.LongButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>-long.gif""); margin-top:0px; background-repeat: no-repeat;  background-position: top left;<%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
		Generator.WriteLine("				body {")
		Generator.WriteLine("					scrollbar-base-color: <%=Settings.TabScrollFaceColor%>;  ")
		Generator.WriteLine("        }")
		Generator.WriteLine("			--> ")
		Generator.WriteLine("		</style>")
		Generator.WriteLine("		<script type=""text/javascript"" src=""<%=Settings.RootDirectory()%>_js/common.js""></script>")
		Generator.WriteLine("		<script type=""text/javascript"">")
		Generator.WriteLine("    <!--")
		Generator.WriteLine("    	var rowSelectedColor = ""<%=Settings.SelectedRowColor %>"";")
		' Assigning src to a new Image makes the browser fetch each graphic as the page loads.
		' Each name combines the tab style, a rollover or selected colour scheme and a Left, Mid
		' or Right part.
		Generator.WriteLine("			RollOverTabLeft = new Image()")
		Generator.WriteLine("			RollOverTabLeft.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.RolloverTabColorScheme%>_Left.gif'")
		Generator.WriteLine("			RollOverTab = new Image()")
		Generator.WriteLine("			RollOverTab.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.RolloverTabColorScheme%>_Mid.gif'")
		Generator.WriteLine("			RollOverTabRight = new Image()")
		Generator.WriteLine("			RollOverTabRight.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.RolloverTabColorScheme%>_Right.gif'")
		Generator.WriteLine("			SelectedTabLeft = new Image()")
		Generator.WriteLine("			SelectedTabLeft.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.SelectedTabColorScheme%>_Left.gif'")
		Generator.WriteLine("			SelectedTab = new Image()")
		Generator.WriteLine("			SelectedTab.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.SelectedTabColorScheme%>_Mid.gif'")
		Generator.WriteLine("			SelectedTabRight = new Image()")
		Generator.WriteLine("			SelectedTabRight.src = '<%=Settings.GetImageDirForUserControl()%>/Tab<%=Settings.TabStyle%>-<%=Settings.SelectedTabColorScheme%>_Right.gif'")
		Generator.WriteLine("			RollOverButton = new Image()")
		Generator.WriteLine("			RollOverButton.src = '<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-gray.gif'")
		Generator.WriteLine("      //-->")
		Generator.WriteLine("		</script>")
		Generator.WriteLine("  </head>")
		' The body colour is read from Settings at request time, and every key press anywhere in
		' the page calls HandleEscapeKey.
		Generator.WriteLine("	<body style=""background-color:<%=Settings.BodyColor%>; margin:0px;"" onkeypress=""HandleEscapeKey();"">")
		Generator.WriteLine("		<form id=""frmLookup"" method=""post"" runat=""server"">")
		' The TreePopup control sits inside frmLookup, so its server controls post back through
		' that form.
		Generator.WriteLine("			<Include:TreePopup id=""TreePopup1"" runat=""server"" />")
		Generator.WriteLine("		</form>")
		Generator.WriteLine("	</body>")
		Generator.WriteLine("</html>")
	End Sub

End Class
