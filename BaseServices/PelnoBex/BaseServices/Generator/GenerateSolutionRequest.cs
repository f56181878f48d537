using System.Collections;
using System.IO;
using EnvDTE;
using PelnoBex.BaseServices.Parameters;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// What to generate into one solution: its projects with their files, and the references,
	/// imports and template folders that the templates are compiled and found with.
	/// </summary>
	public class GenerateSolutionRequest
	{
		public ArrayList ReferencedAssemblies = new ArrayList();
		public ArrayList ImportNamespaces = new ArrayList();
		/// <summary>
		/// In order; of those that hold a template, the last one wins.
		/// </summary>
		public ArrayList CustomTemplateDirectories = new ArrayList();
		public GenerateProjectRequests GenerateProjectItems = new GenerateProjectRequests();
		public bool CloseAllNodes;
		public bool ShowManifest;

		public GenerateSolutionRequest(EnvDTE.Solution solution)
		{
			soln = solution;
		}

		public EnvDTE.Solution soln { get; set; }

		/// <summary>
		/// True when any of the projects is to be created from a template.
		/// </summary>
		public bool IsProjectCreateRequired
		{
			get
			{
				foreach (GenerateProjectRequest project in GenerateProjectItems)
				{
					if (project.IsProjectCreateRequired)
					{
						return true;
					}
				}
				return false;
			}
		}

		/// <summary>
		/// The number of files whose generation reports a status message.
		/// </summary>
		public int StatusChangeCount
		{
			get
			{
				int count = 0;
				foreach (GenerateProjectRequest project in GenerateProjectItems)
				{
					foreach (GenerateRequest item in project.GenerateItems)
					{
						if (!string.IsNullOrEmpty(item.StatusMessage))
						{
							count++;
						}
					}
				}
				return count;
			}
		}

		/// <summary>
		/// Creates the new solution in the wizard's local directory, under the solution name that
		/// Visual Studio gave the wizard.
		/// </summary>
		public void CreateSolution()
		{
			WizardParams wizardParams = ParamCache.GlobalWizardParams;
			soln.Create(wizardParams.FindCustomParam("LocalDirectory"), wizardParams.FindCustomParam("SolutionName"));
		}

		public void AddReferences(BaseGenerator objBaseGenerator)
		{
			foreach (GenerateProjectRequest project in GenerateProjectItems)
			{
				project.AddReferences(objBaseGenerator);
			}
		}
	}
}
