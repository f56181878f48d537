' Generates the markup of a help page by writing it, line by line, through the schema generator
' passed to GenerateCode. Only the Namespace, PageLanguage and PageSuffix parameters are filled in
' at generation time. Every other dynamic value is written as an inline server expression, which
' the generated page evaluates when it runs. The emitted page shows a styled header with a title
' and a Close button. The calls must stay in this order because the output is one sequential
' stream.
Option Strict Off
Option Explicit On 

Public Class Template

    '''<summary>
    ''' Edit the following method(s) to generate code from this template
    '''</summary>
    Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
        ' Each directive is built from several Write calls and ended by a single WriteLine, so it
        ' comes out on one line. The doubled quotes are VB escapes that each emit one quote
        ' character.
        Generator.Write("<%@ Import Namespace=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine("""%>")
        Generator.Write("<%@ Page language=""")
        Generator.Write(Generator.Parameters("PageLanguage"))
        ' The code-behind file name is HelpInfo.aspx. followed by PageSuffix, so a suffix of vb
        ' yields HelpInfo.aspx.vb. Inherits becomes the Namespace parameter followed by .HelpInfo.
        Generator.Write(""" CodeFile=""HelpInfo.aspx.")
        Generator.Write(Generator.Parameters("PageSuffix"))
        Generator.Write(""" AutoEventWireup=""false"" Inherits=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine(".HelpInfo"" %>")
        Generator.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ""http://www.w3.org/TR/html4/loose.dtd"">")
        Generator.WriteLine("<html>")
        Generator.WriteLine("  <head>")
        Generator.WriteLine("    <title>HelpInfo</title>")
        Generator.WriteLine("    <meta name=""GENERATOR"" Content=""Microsoft Visual Studio .NET 7.1"">")
        Generator.Write("    <meta name=""CODE_LANGUAGE"" Content=""")
        ' PageLanguage is written a second time here, into the CODE_LANGUAGE meta tag.
        Generator.Write(Generator.Parameters("PageLanguage"))
        Generator.WriteLine(""">")
        Generator.WriteLine("    <meta name=vs_defaultClientScript content=""JavaScript"">")
        Generator.WriteLine("    <meta name=vs_targetSchema content=""http://schemas.microsoft.com/intellisense/ie5"">")
        Generator.WriteLine("    <link href=""../_css/Default.css"" type=""text/css"" rel=""stylesheet"">")
        Generator.WriteLine("    <script type=""text/javascript"">")
        Generator.WriteLine("      <!--")
        ' CloseMe closes the window's parent, not the page's own window.
        Generator.WriteLine(vbTab & "    function CloseMe() {")
        Generator.WriteLine(vbTab & "        parent.close();")
        Generator.WriteLine("      }")
        Generator.WriteLine("      //-->")
        Generator.WriteLine(vbTab & "  </script>")

        Generator.WriteLine(vbTab & "  <style TYPE=""text/css"" MEDIA=screen> ")
        ' The <%= %> blocks are written literally. Settings is read by the generated page at
        ' request time, which then builds the button image path from the image directory, tab
        ' style and tab colour scheme.
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & ".ButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>.gif""); margin-top:0px; background-position: top left; <%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
        ' This style differs from ButtonStyle by the -long image suffix and a non-repeating
        ' background.
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & ".LongButtonStyle { background-image: url(""<%=Settings.GetImageDirForUserControl()%>/buttons/<%=Settings.TabStyle%>-<%=Settings.TabColorScheme%>-long.gif""); margin-top:0px; background-repeat: no-repeat;  background-position: top left;<%=Settings.TabFontStyle%>; color: <%=Settings.TabFontColor%>;} ")
        Generator.WriteLine(vbTab & "  </style>")

        Generator.WriteLine("  </head>")
        Generator.WriteLine("  <body>")
        Generator.WriteLine("    <form>")
        ' The outer table fills the window with absolute positioning. The New
        ' String(ControlChars.Tab, n) prefixes only indent the output to mirror nesting depth.
        Generator.WriteLine("    " & vbTab & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" height=""100%"" width=""100%"" id=""Table1"" style=""position:absolute"">")
        Generator.WriteLine(New String(ControlChars.Tab, 4) & "<tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 5) & "<td colspan=""3"">")
        Generator.WriteLine(New String(ControlChars.Tab, 6) & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""100%"" id=""Table2"">")
        Generator.WriteLine(New String(ControlChars.Tab, 7) & "<tr>")
        ' The header is three cells whose backgrounds are left, middle and right images, chosen at
        ' run time by header style and colour scheme.
        Generator.WriteLine(New String(ControlChars.Tab, 8) & "<td width=""523"" valign=""middle"" background=""<%=Settings.GetImageDirForUserControl()%>/header<%= Settings.HeaderStyle %>-<%= Settings.HeaderColorScheme %>-left.gif"">")
        Generator.WriteLine(New String(ControlChars.Tab, 9) & "<table id=""Table3"">")
        Generator.WriteLine(New String(ControlChars.Tab, 10) & "<tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 11) & "<td valign=""baseline"" width=""20"">")
        Generator.WriteLine(New String(ControlChars.Tab, 12) & "&nbsp;")
        Generator.WriteLine(New String(ControlChars.Tab, 11) & "</td>")
        Generator.WriteLine(New String(ControlChars.Tab, 11) & "<td><font style=""<%= Settings.HeaderFontStyle %>""> Help for <%= Settings.HeaderTitle %></td>")
        Generator.WriteLine(New String(ControlChars.Tab, 10) & "</tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 9) & "</table>")
        Generator.WriteLine(New String(ControlChars.Tab, 8) & "</td>" & New String(ControlChars.Tab, 12) & vbTab)
        Generator.WriteLine(New String(ControlChars.Tab, 8) & "<td background=""<%=Settings.GetImageDirForUserControl()%>/header<%= Settings.HeaderStyle %>-<%= Settings.HeaderColorScheme %>-middle.gif"">&nbsp;")
        ' The button is marked runat=server, but its click runs CloseMe in the browser. Absolute
        ' positioning pins it 10 pixels from the bottom-right corner.
        Generator.WriteLine(New String(ControlChars.Tab, 8) & "  <input id=""cmdClose"" runat=""server"" style=""Z-INDEX: 104; RIGHT: 10px; BOTTOM: 10px; POSITION: absolute"" type=""button"" value=""Close"" name=""cmdClose"" class=""ButtonStyle"" onclick=""return CloseMe()"">")
        Generator.WriteLine("                </td>")
        Generator.WriteLine(New String(ControlChars.Tab, 8) & "<td width=""10"" background=""<%=Settings.GetImageDirForUserControl()%>/header<%= Settings.HeaderStyle %>-<%= Settings.HeaderColorScheme %>-right.gif""></td>")
        Generator.WriteLine(New String(ControlChars.Tab, 7) & "</tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 6) & "</table>")
        Generator.WriteLine(New String(ControlChars.Tab, 5) & "</td>")
        Generator.WriteLine(New String(ControlChars.Tab, 4) & "</tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 4) & "<tr>")
        ' A 5-pixel spacer row closes off the header area.
        Generator.WriteLine(New String(ControlChars.Tab, 5) & "<td colspan=""3"" height=""5""></td>")
        Generator.WriteLine(New String(ControlChars.Tab, 4) & "</tr>")
        Generator.WriteLine(New String(ControlChars.Tab, 3) & "</table>")
        Generator.WriteLine("    </form>" & vbTab)
        Generator.WriteLine("  </body>")
        Generator.WriteLine("</html>")
    End Sub

End Class
