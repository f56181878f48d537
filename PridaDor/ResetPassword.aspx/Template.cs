/*
 * Writes the markup of an ASP.NET Web Forms page through a schema generator. It splices three
 * generator parameters into the page directives and emits fixed reset-password content: tabs,
 * error and success labels, a hidden user id field and an Ok button. The output comes out in the
 * same order as the Write calls.
 */
using PelnoBex.BaseServices;
using PelnoBex.SchemaHandler.SchemaHandlerADO;
using PelnoBex.BaseServices.Generator;

namespace PridaDor
{
		public class Template
		{
			/// <summary>
			/// Generator is taken by ref, but this method only calls Write, WriteLine and
			/// Parameters on it and never reassigns it.
			/// </summary>
			public void GenerateCode(ref PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator Generator)
			{
				Generator.Write("<%@ Page language=\"");
Generator.Write(Generator.Parameters("PageLanguage"));
// The code-behind name ends in the PageSuffix parameter, so a value of cs gives
// ResetPassword.aspx.cs.
Generator.Write("\" MasterPageFile=\"~/MasterPage.master\" CodeFile=\"ResetPassword.aspx.");
Generator.Write(Generator.Parameters("PageSuffix"));
Generator.Write("\" AutoEventWireup=\"false\" Inherits=\"");
Generator.Write(Generator.Parameters("Namespace"));
// Write joins pieces on one line, and WriteLine ends each directive.
Generator.WriteLine(".ResetPassword\" %>");
Generator.Write("<%@ MasterType TypeName=\"");
Generator.Write(Generator.Parameters("Namespace"));
Generator.WriteLine(".CATBaseMaster\" %>");
Generator.WriteLine("<%@ Register TagPrefix=\"Include\" TagName=\"PageGroupTabs\" Src=\"~/_uc/PageGroupTabs.ascx\" %>");
Generator.Write("<%@ Import Namespace=\"");
Generator.Write(Generator.Parameters("Namespace"));
Generator.WriteLine("\" %>");
Generator.WriteLine("<asp:Content id=\"Content1\" ContentPlaceHolderid=\"PageContent\" Runat=\"Server\">");
Generator.WriteLine("<Include:PageGroupTabs id=\"PageGroupTabs1\" runat=\"server\"></Include:PageGroupTabs>");
Generator.WriteLine("<input id=\"CurrentlySelected\" type=\"hidden\" name=\"CurrentlySelected\" runat=\"server\" /> ");
Generator.WriteLine("<br />");
Generator.WriteLine("<div>");
Generator.WriteLine("	<asp:Label id=\"lblSystemError\" cssclass=\"ErrorMessage\" runat=\"server\"></asp:Label>");
Generator.WriteLine("</div>");
Generator.WriteLine("<div>");
Generator.WriteLine("	<asp:Label id=\"lblMessage\" runat=\"server\" cssclass=\"SuccessMessage\"></asp:Label>");
Generator.WriteLine("	<input id=\"hdnUserId\" type=\"hidden\" name=\"hdnUserId\" runat=\"Server\" /> ");
Generator.WriteLine("</div>");
Generator.WriteLine("<div>");
Generator.WriteLine("<hr />");
Generator.WriteLine("</div>");
Generator.WriteLine("<div>");
Generator.WriteLine("	<asp:Button id=\"btnOk\" runat=\"server\" cssclass=\"ButtonStyle\" Text=\"Ok\"></asp:Button>");
Generator.WriteLine("</div>");
Generator.WriteLine("</asp:Content>");
			}
		}
}
