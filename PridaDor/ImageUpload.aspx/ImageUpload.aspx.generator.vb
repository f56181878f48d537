''' <summary>
''' Emits, as text through the supplied generator, the markup of an ASP.NET image-upload dialog
''' page. It fills in the "Namespace", "PageLanguage" and "PageSuffix" generator parameters. Every
''' other part of the page is fixed text. Output is purely sequential, so the order of the Write and
''' WriteLine calls is the order of the page: Write appends without ending the line, and WriteLine
''' ends it.
''' </summary>
Public Class Template

	Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
		' The import directive is built from three calls so the Namespace parameter lands between
		' the quotes; that same value is reused below for Inherits, so both always name the same
		' namespace.
		Generator.Write("<%@ Import Namespace=""")
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(""" %>")
		Generator.Write("<%@ Page language=""")
		Generator.Write(Generator.Parameters("PageLanguage"))
		' CodeFile becomes "ImageUpload.aspx." plus PageSuffix, so a suffix of "vb" yields
		' ImageUpload.aspx.vb.
		Generator.Write(""" CodeFile=""ImageUpload.aspx.")
		Generator.Write(Generator.Parameters("PageSuffix"))
		Generator.Write(""" AutoEventWireup=""false"" Inherits=""")
		' Inherits is Namespace plus ".ImageUpload"; for a namespace "Shop" the page inherits
		' Shop.ImageUpload.
		Generator.Write(Generator.Parameters("Namespace"))
		Generator.WriteLine(".ImageUpload"" %>")
		Generator.WriteLine("<!doctype HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
		Generator.WriteLine("<html>")
		Generator.WriteLine("  <head>")
		Generator.WriteLine("		<title>Image Upload</title>")
		Generator.WriteLine("		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">")
		' The CODE_LANGUAGE meta repeats the PageLanguage parameter so it matches the page
		' directive's language.
		Generator.Write("		<meta content=""")
		Generator.Write(Generator.Parameters("PageLanguage"))
		Generator.WriteLine(""" name=""CODE_LANGUAGE"">")
		Generator.WriteLine("		<meta content=""JavaScript"" name=""vs_defaultClientScript"">")
		Generator.WriteLine("		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">")
		Generator.WriteLine("		<base target=""_self"">")
		' Text inside <%= %> is written verbatim; ASP.NET evaluates it when the generated page is
		' served, so Settings must resolve in that page's code, not here.
		Generator.WriteLine("		<link href=""<%=Settings.RootDirectory()%>_css/Default.css"" type=""text/css"" rel=""stylesheet"">")
		Generator.WriteLine("		<style TYPE=""text/css"" MEDIA=screen>")
		' The button image path is composed as TabStyle-TabColorScheme.gif under the user-control
		' image directory; the long variant below appends "-long" before the extension.
		Generator.WriteLine("				.ButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>.gif""); margin-top:0px; background-position: top left; <%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
		Generator.WriteLine("				.LongButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>-long.gif""); margin-top:0px; background-repeat: no-repeat;  background-position: top left;<%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
		Generator.WriteLine("		  BODY { }")
		Generator.WriteLine("		  </style>")
		Generator.WriteLine("		<script type=""text/javascript"" src=""<%=Settings.RootDirectory()%>_js/common.js""></script>")
		Generator.WriteLine("		<script type=""text/javascript"">")
		Generator.WriteLine("    <!--")
		Generator.WriteLine("    	var rowSelectedColor = ""<%=Settings.SelectedRowColor %>"";")
		' Each tab image is split into Left, Mid and Right pieces. Assigning src makes the browser
		' fetch them up front. Rollover images use RolloverTabColorScheme and selected images use
		' SelectedTabColorScheme.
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
		Generator.WriteLine("")
		' Sets window.returnValue to an empty string before closing, so a caller that opened this
		' page as a dialog receives an empty result when the user presses Close.
		Generator.WriteLine("      function cmdClose_onclick() {")
		Generator.WriteLine("	      window.returnValue = """";")
		Generator.WriteLine("	      window.close();")
		Generator.WriteLine("      }")
		Generator.WriteLine("      //-->")
		Generator.WriteLine("		</script>")
		Generator.WriteLine("</head>")
		Generator.WriteLine("	<body bgColor=""<%=Settings.BodyColor %>"" Margin=""0"" MS_POSITIONING=""GridLayout"" onkeypress=""HandleEscapeKey();"">")
		Generator.WriteLine("    <form id=""Form1"" method=""post"" runat=""server"">")
		' The hidden CatTempImageId field is server-side, so the page's code can set and read it
		' across postbacks.
		Generator.WriteLine("			<input type=""hidden"" name=""CatTempImageId"" id=""CatTempImageId"" runat=""server"" />")
		Generator.WriteLine("			<input runat=""server"" id=""imgLocation"" style=""Z-INDEX: 101; LEFT: 8px; WIDTH: 350px; POSITION: absolute; bottom: 36px"" type=""file"" />")
		Generator.WriteLine("			<div style=""Z-INDEX: 102; LEFT: 8px; POSITION: absolute; bottom: 8px"">")
		' CausesValidation is False, so Upload posts back without running any page validators.
		Generator.WriteLine("			<asp:Button id=""cmdUploadImage"" runat=""server"" CausesValidation=""False"" Text=""Upload"" CssClass=""ButtonStyle""></asp:Button>")
		Generator.WriteLine("			<input type=""button"" id=""cmdClose"" onclick=""cmdClose_onclick();"" runat=""server"" value=""Close"" class=""ButtonStyle"" name=""cmdClose"" />")
		Generator.WriteLine("			</div>")
		' lblError sits below lblCaption (top 24px versus 8px) and starts empty until server code
		' fills it.
		Generator.WriteLine("			<asp:Label id=""lblError"" style=""Z-INDEX: 103; LEFT: 8px; POSITION: absolute; TOP: 24px"" runat=""server"" CssClass=""ErrorMessage"" Width=""384px""></asp:Label>")
		Generator.WriteLine("			<asp:Label id=""lblCaption"" style=""Z-INDEX: 105; LEFT: 8px; POSITION: absolute; TOP: 8px"" runat=""server"" Width=""384px"">Select an image.</asp:Label>			")
		Generator.WriteLine("     </form>	")
		Generator.WriteLine("  </body>")
		' WriteLine here ensures the generated file ends with a newline.
		Generator.WriteLine("</html>")
	End Sub
End Class
