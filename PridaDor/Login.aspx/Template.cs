/*
 * Generates the markup of an ASP.NET Web Forms login page by writing fixed text to the generator
 * it is given, with three parameter values inserted. GenerateCode runs straight through with no
 * branching. It emits the page directives first, then a content block for the master page's
 * placeholder, which holds a tab control and a Login control with its own layout template. The
 * generator is the only shared state, and output order follows call order exactly. Each directive
 * line is built from several Write calls and closed by a WriteLine.
 */
using System.Data.SqlClient;
using PelnoBex;
using PelnoBex.SchemaHandler.SchemaHandlerADO;

namespace PridaDor
{
	public class Template
	{
		/// <summary>
		/// The generator is passed by ref but never reassigned; only its Write, WriteLine and
		/// Parameters members are used, so reordering any two calls reorders the emitted page.
		/// </summary>
		public void GenerateCode(ref SchemaGenerator Generator)
		{
			// The namespace parameter lands between the quotes, e.g. Namespace "MyApp.Web" gives
			// <%@ Import Namespace="MyApp.Web" %>.
			Generator.Write("<%@ Import Namespace=\"");
			Generator.Write(Generator.Parameters("Namespace"));
			Generator.WriteLine("\" %>");
			// The master type name is the namespace plus ".CATBaseMaster", so that master class
			// must exist in the same namespace the page is generated for.
			Generator.Write("<%@ MasterType TypeName=\"");
			Generator.Write(Generator.Parameters("Namespace"));
			Generator.WriteLine(".CATBaseMaster\" %>");
			// With PageSuffix "cs" and Namespace "MyApp.Web", CodeFile becomes Login.aspx.cs and
			// Inherits becomes MyApp.Web.Login. AutoEventWireup="false" means ASP.NET does not
			// bind page events by method name.
			Generator.Write("<%@ Page Language=\"");
			Generator.Write(Generator.Parameters("PageLanguage"));
			Generator.Write("\" MasterPageFile=\"~/MasterPage.master\" CodeFile=\"Login.aspx.");
			Generator.Write(Generator.Parameters("PageSuffix"));
			Generator.Write("\" AutoEventWireup=\"false\" Inherits=\"");
			Generator.Write(Generator.Parameters("Namespace"));
			Generator.WriteLine(".Login\" %>");
			// The TagPrefix and TagName registered here must match the Include:PageGroupTabs tag
			// written two lines below, or the page will not compile.
			Generator.WriteLine("<%@ Register TagPrefix=\"Include\" TagName=\"PageGroupTabs\" Src=\"~/_uc/PageGroupTabs.ascx\" %>");
			// ContentPlaceHolderid must name a placeholder that exists in ~/MasterPage.master.
			Generator.WriteLine("<asp:Content id=\"Content1\" ContentPlaceHolderid=\"PageContent\" Runat=\"Server\">");
			Generator.WriteLine("<Include:PageGroupTabs id=\"PageGroupTabs1\" runat=\"server\"></Include:PageGroupTabs>");
			Generator.WriteLine("\t<table class=\"DefaultText\" border=\"0\" cellpadding=\"0\" cellspacing=\"0\" style=\"width: 100%;\">");
			Generator.WriteLine("\t\t<tr>");
			Generator.WriteLine("\t\t\t<td>");
			// Because a LayoutTemplate is supplied, the Login control finds its inputs by the ids
			// UserName, Password and FailureText inside it, so those ids must not be renamed.
			Generator.WriteLine("\t\t\t\t<asp:Login id=\"Login1\" runat=\"server\" BackColor=\"#F7F6F3\" BorderColor=\"#E6E2D8\" BorderPadding=\"4\" BorderStyle=\"Solid\" BorderWidth=\"1px\" DisplayRememberMe=\"False\" Font-Names=\"Verdana\" Font-Size=\"1em\" ForeColor=\"#333333\" Width=\"350px\">");
			Generator.WriteLine("\t\t\t\t\t<TitleTextStyle BackColor=\"#5D7B9D\" Font-Bold=\"True\" Font-Size=\"1em\" ForeColor=\"White\" />");
			Generator.WriteLine("\t\t\t\t\t<InstructionTextStyle Font-Italic=\"True\" ForeColor=\"Black\" />");
			Generator.WriteLine("\t\t\t\t\t<TextBoxStyle Font-Size=\"1em\" />");
			Generator.WriteLine("\t\t\t\t\t<LoginButtonStyle CssClass=\"ButtonStyle\" />");
			Generator.WriteLine("\t\t\t\t\t<LayoutTemplate>");
			Generator.WriteLine("\t\t\t\t\t\t<table border=\"0\" cellpadding=\"4\" cellspacing=\"0\" style=\"border-collapse: collapse\">");
			Generator.WriteLine("\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t<td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t<table border=\"0\" cellpadding=\"0\" style=\"width: 350px\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			// This string ends mid-attribute and the next WriteLine finishes the style value, so
			// the two lines must stay together.
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td align=\"center\" colspan=\"2\" style=\"font-weight: bold; font-size: 1em; color: white;");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\tbackground-color: #5d7b9d\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t\tLog In");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td colspan=\"2\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t\t\tIn order to use this site effectively, you need to establish your credentials by logging in.");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td align=\"right\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:Label id=\"UserNameLabel\" runat=\"server\" AssociatedControlid=\"UserName\">User Name:</asp:Label></td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td>");
			// OnTextChanged names a UserName_TextChanged handler that the code-behind class must
			// define.
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:TextBox id=\"UserName\" runat=\"server\" Font-Size=\"1em\" OnTextChanged=\"UserName_TextChanged\"></asp:TextBox>");
			// Both validators share ValidationGroup "Login1" with the button, so clicking it
			// checks both fields before the login runs.
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:RequiredFieldValidator id=\"UserNameRequired\" runat=\"server\" ControlToValidate=\"UserName\"");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t\tErrorMessage=\"User Name is required.\" ToolTip=\"User Name is required.\" ValidationGroup=\"Login1\">*</asp:RequiredFieldValidator>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td align=\"right\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:Label id=\"PasswordLabel\" runat=\"server\" AssociatedControlid=\"Password\">Password:</asp:Label>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:TextBox id=\"Password\" runat=\"server\" Font-Size=\"1em\" TextMode=\"Password\"></asp:TextBox>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:RequiredFieldValidator id=\"PasswordRequired\" runat=\"server\" ControlToValidate=\"Password\"");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t\tErrorMessage=\"Password is required.\" ToolTip=\"Password is required.\" ValidationGroup=\"Login1\">*</asp:RequiredFieldValidator>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td align=\"center\" colspan=\"2\" style=\"color: red\">");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:Literal id=\"FailureText\" runat=\"server\" EnableViewState=\"False\"></asp:Literal>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t<tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t<td align=\"right\" colspan=\"2\">");
			// CommandName "Login" makes the Login control treat this button as its submit. OnClick
			// also requires a cmdLogin_Click handler in the code-behind.
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t<asp:Button id=\"cmdLogin\" cssclass=\"ButtonStyle\" runat=\"server\" CommandName=\"Login\" Text=\"Log In\" ValidationGroup=\"Login1\" OnClick=\"cmdLogin_Click\" />");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t\t\t</table>");
			Generator.WriteLine("\t\t\t\t\t\t\t\t</td>");
			Generator.WriteLine("\t\t\t\t\t\t\t</tr>");
			Generator.WriteLine("\t\t\t\t\t\t</table>");
			Generator.WriteLine("\t\t\t\t\t</LayoutTemplate>");
			Generator.WriteLine("\t\t\t\t</asp:Login>");
			Generator.WriteLine("\t\t\t</td>");
			Generator.WriteLine("\t\t</tr>");
			Generator.WriteLine("\t</table>");
			// The closing tags above mirror the openings in reverse order, and this one ends the
			// content block opened for PageContent.
			Generator.WriteLine("</asp:Content>");
		}
	}
}
