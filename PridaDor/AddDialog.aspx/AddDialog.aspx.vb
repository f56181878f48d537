' Writes the markup of an ASP.NET add-dialog page by streaming fixed text through the supplied
' generator. It fills in three generator parameters: PageLanguage, PageSuffix and Namespace. The
' output is the Write/WriteLine calls in order: Write continues the current line and WriteLine
' ends it. The <%= %> blocks are copied as literal text and are only evaluated later, when the
' generated page runs against its Settings object and page members such as DialogTitle and
' IframeHTML.
Option Strict On
Option Explicit On 

Imports System.Data.ADODB
Imports PelnoBex.BaseServices
Imports PelnoBex.BaseServices.Dialog

''' <summary>
''' Keeps no state of its own, so everything depends on the generator passed in.
''' </summary>
Public Class Template
   ''' <summary>
   ''' Takes the generator ByRef but never reassigns it; it only calls its write methods and reads
   ''' its Parameters.
   ''' </summary>
   Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
        ' The Page directive is built in pieces. With PageLanguage "VB", PageSuffix "vb" and
        ' Namespace "MyApp" it reads <%@ Page language="VB" CodeFile="AddDialog.aspx.vb"
        ' AutoEventWireup="false" Inherits="MyApp.AddDialog" %>.
        Generator.Write("<%@ Page language=""")
        Generator.Write(Generator.Parameters("PageLanguage"))
        Generator.Write(""" CodeFile=""AddDialog.aspx.")
        Generator.Write(Generator.Parameters("PageSuffix"))
        ' With AutoEventWireup off, the code-behind class must attach its own page event handlers.
        Generator.Write(""" AutoEventWireup=""false"" Inherits=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine(".AddDialog"" %>")
        ' Importing the same namespace lets the page's inline expressions name its types without
        ' qualification.
        Generator.Write("<%@ Import Namespace=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine(""" %>")
        Generator.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
        Generator.WriteLine("<html>")
        Generator.WriteLine("  <head>")
        Generator.WriteLine("		<title><%=DialogTitle%></title>")
        Generator.WriteLine("		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">")
        ' Repeats PageLanguage so this tag matches the language in the Page directive.
        Generator.Write("		<meta content=""")
        Generator.Write(Generator.Parameters("PageLanguage"))
        Generator.WriteLine(""" name=""CODE_LANGUAGE"">")
        Generator.WriteLine("		<meta content=""JavaScript"" name=""vs_defaultClientScript"">")
        Generator.WriteLine("		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">")
        Generator.WriteLine("		<base target=""_self"">")
        Generator.WriteLine("		<link href=""<%=Settings.RootDirectory()%>_css/Default.css"" type=""text/css"" rel=""stylesheet"">")
        ' Button image names join TabStyle and TabColorScheme. For example, "Round" and "Blue"
        ' give buttons/Round-Blue.gif, and the long style gives Round-Blue-long.gif.
        Generator.WriteLine("		<style TYPE=""text/css"" MEDIA=screen>")
        Generator.WriteLine("		  <!-- ")
        Generator.WriteLine("				.ButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>.gif""); margin-top:0px; background-position: top left; <%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
        Generator.WriteLine("				.LongButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>-long.gif""); margin-top:0px; background-repeat: no-repeat;  background-position: top left;<%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
        Generator.WriteLine("	      body { scrollbar-base-color: <%=Settings.TabScrollFaceColor%>; }")
        Generator.WriteLine("	    --> ")
        Generator.WriteLine("	  </style>")
        Generator.WriteLine("		<script type=""text/javascript"" src=""<%=Settings.RootDirectory()%>_js/common.js""></script>")
        Generator.WriteLine("		<script type=""text/javascript"">")
        Generator.WriteLine("    <!--")
        Generator.WriteLine("    	var rowSelectedColor = ""<%=Settings.SelectedRowColor %>"";")
        ' Preloads the left, middle and right rollover and selected tab images, plus a gray button
        ' image.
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
        Generator.WriteLine("			//-->")
        Generator.WriteLine("		</script>")
        Generator.WriteLine("</head>")
        Generator.WriteLine("	<body bgColor=""<%=Settings.BodyColor %>"" Margin=""0"">")
        ' IframeHTML is written unencoded ahead of the server controls.
        Generator.WriteLine("	  <%=IframeHTML%>")
        ' The panel starts hidden, so server code must set Visible before the script, message
        ' label and Close button are rendered.
        Generator.WriteLine("	  <asp:panel id=""CloseButton"" runat=""server"" Visible=""false"">")
        Generator.WriteLine("	  <asp:literal id=""ScriptHolder"" runat=""server"" />")
        Generator.WriteLine("	  <asp:Label cssclass=""SuccessMessage"" id=""Message"" runat=""server"" />")
        Generator.WriteLine("	  <br/>")
        ' Because of runat="server", cmdClose is reachable from the code-behind by this id.
        Generator.WriteLine("	  <input type=""button"" id=""cmdClose"" class=""ButtonStyle"" runat=""server"" value=""Close"">")
        Generator.WriteLine("	  </asp:panel>")
        Generator.WriteLine("	</body>")
        Generator.WriteLine("</html>")
        ' These two closing lines are the method's final output.
        Generator.WriteLine("</IFRAME>")
        Generator.WriteLine("	</BODY></HTML>")
   End Sub
End Class
