using System;
using System.IO;
using System.Windows.Forms;
using System.Xml;
using EnvDTE;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.WizardForm;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// The wizard that Visual Studio starts from the .vsz file. Its context values and custom
	/// parameters ("Name=Value") become wizard parameters, and the wizard's pages, named in
	/// WizardDefinition.xml beside the assembly, collect the rest. Finish generates from the
	/// schema of the wizard's primary connection.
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

			// CodeBase is where the assembly was loaded from, even when a host runs a shadow copy of it.
			string folder = Path.GetDirectoryName(new Uri(typeof(SchemaWizard).Assembly.CodeBase).LocalPath);
			XmlDocument definition = new XmlDocument();
			definition.Load(Path.Combine(folder, "WizardDefinition.xml"));
			using (BaseWizard wizard = new BaseWizard(definition))
			{
				retval = wizard.ShowDialog() == DialogResult.OK ? wizardResult.wizardResultSuccess : wizardResult.wizardResultCancel;
			}
			if (retval == wizardResult.wizardResultSuccess)
			{
				try
				{
					Generate(folder, contextNames == AddItemContext);
				}
				catch (CancelWizardException)
				{
					retval = wizardResult.wizardResultCancel;
				}
				catch (Exception ex)
				{
					ExceptionLogger.PublishCATException(ex);
					retval = wizardResult.wizardResultFailure;
				}
			}
		}

		/// <summary>
		/// Reads the schema of the primary connection and the entity store, then generates the new
		/// solution, or the items added to the open one.
		/// </summary>
		private static void Generate(string folder, bool addItems)
		{
			SchemaReader reader = new SchemaReader();
			ConnectionItem primary = ConnectionItemHelper.GetPrimaryConnectionItem();
			if (primary != null)
			{
				reader.ReadSchema(primary);
			}
			SchemaCache.ADOSchemaReader = reader;
			SchemaCache.GlobalEntities = new Entities(Path.Combine(folder, "Entities.xml"));
			SchemaGenerator generator = new SchemaGenerator();
			if (addItems)
			{
				generator.AddItemToSolution();
			}
			else
			{
				generator.CreateSolution();
			}
		}
	}
}
