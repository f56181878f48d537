using System;
using System.IO;
using System.Windows.Forms;
using System.Xml;
using EnvDTE;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.WizardForm;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// The wizard that Visual Studio starts from the .vsz file. Its context values and custom
	/// parameters ("Name=Value") become wizard parameters, and the wizard's pages, named in
	/// WizardDefinition.xml beside the assembly, collect the rest.
	/// </summary>
	public class SchemaWizard : IDTWizard
	{
		private static readonly string[] NewProjectContext = { "WizardType", "ProjectName", "LocalDirectory", "InstallationDirectory", "FExclusive", "SolutionName", "Silent" };
		private static readonly string[] AddItemContext = { "WizardType", "ProjectName", "ProjectItems", "LocalDirectory", "ItemName", "InstallationDirectory", "Silent" };

		public void Execute(object Application, IntPtr hwndOwner, ref object[] ContextParams, ref object[] CustomParams, ref wizardResult retval)
		{
			ParamCache.InitCache();
			WizardParams wizardParams = ParamCache.GlobalWizardParams;
			wizardParams.ApplicationObject = (DTE)Application;

			string[] contextNames = (string)ContextParams[0] == EnvDTE.Constants.vsWizardAddItem ? AddItemContext : NewProjectContext;
			for (int i = 0; i < ContextParams.Length && i < contextNames.Length; i++)
			{
				wizardParams.AddCustomParam(contextNames[i], ContextParams[i]);
			}
			foreach (object customParam in CustomParams)
			{
				string[] nameValue = customParam.ToString().Split(new char[] { '=' }, 2);
				wizardParams.AddCustomParam(nameValue[0].Trim(), nameValue.Length > 1 ? nameValue[1].Trim() : "");
			}
			// The connection page starts with no connection.
			ConnectionItemHelper.GetConnectionsDataSet();

			XmlDocument definition = new XmlDocument();
			// CodeBase is where the assembly was loaded from, even when a host runs a shadow copy of it.
			definition.Load(Path.Combine(Path.GetDirectoryName(new Uri(typeof(SchemaWizard).Assembly.CodeBase).LocalPath), "WizardDefinition.xml"));
			using (BaseWizard wizard = new BaseWizard(definition))
			{
				retval = wizard.ShowDialog() == DialogResult.OK ? wizardResult.wizardResultSuccess : wizardResult.wizardResultCancel;
			}
		}
	}
}
