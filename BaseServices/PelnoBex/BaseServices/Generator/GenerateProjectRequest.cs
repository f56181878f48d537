using System.Collections;
using PelnoBex.BaseServices.Parameters;
using EnvDTE;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// A GenerateProjectRequest object contains the data needed for the generator to create a project
	/// or a set of project assets.
	/// </summary>
	public class GenerateProjectRequest
	{
		public GenerateRequests GenerateItems = new GenerateRequests();
		/// <summary>
		/// Untyped lists; AddReferences expects ProjectReferences and ProjectReferenceDLLs to hold
		/// only strings.
		/// </summary>
		public ArrayList TemplateGroups = new ArrayList();
		public ArrayList ProjectReferences = new ArrayList();
		public ArrayList ProjectReferenceDLLs = new ArrayList();
		private EnvDTE.Project _proj;
		private bool _isProjectCreateRequired = false;
		private bool _isPrimaryProject = false;
		/// <summary>
		/// Defaults to empty rather than null, so an unset value reaches the generator as "".
		/// </summary>
		private string _projName = "";
		private string _templatePath = "";
		private string _fullPath = "";
		private string _projNodeName = "";
		private string _projFileName = "";
		private string _parentProjName = "";
		/// <summary>
		/// Constructor
		/// </summary>
		public GenerateProjectRequest(){}

		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="proj">Project object for the Solution item to update.</param>
		/// <param name="ProjectName">Name of this project.</param>
		public GenerateProjectRequest(EnvDTE.Project proj, string ProjectName)
		{
			_proj = proj;
			_projName = ProjectName;
		}

		/// <summary>
		/// Gets or sets the Project object for this project.
		/// </summary>
		public EnvDTE.Project Project
		{
			get{ return _proj; }
			set{ _proj = value; }
		}

		/// <summary>
		/// Gets or sets the name of this project.
		/// </summary>
		public string ProjectName
		{
			get{ return _projName; }
			set{ _projName = value; }
		}

		/// <summary>
		/// Gets or sets the full drive and path to a project template.
		/// </summary>
		public string CreateTemplatePath
		{
			get{ return _templatePath; }
			set{ _templatePath = value; }
		}

		/// <summary>
		/// Gets or sets the path to where this new project will be saved.
		/// </summary>
		public string CreateFullPath
		{
			get{ return _fullPath; }
			set{ _fullPath = value; }
		}

		/// <summary>
		/// Gets or sets the displayed project name.
		/// </summary>
		public string CreateProjectNodeName
		{
			get{ return _projNodeName; }
			set{ _projNodeName = value; }
		}

		/// <summary>
		/// Gets or sets the project filename.
		/// </summary>
		public string CreateProjectFileName
		{
			get{ return _projFileName; }
			set{ _projFileName = value; }
		}

		/// <summary>
		/// Gets or sets the name of the parent project.
		/// </summary>
		public string ParentProjectName
		{
			get{ return _parentProjName; }
			set{ _parentProjName = value; }
		}

		/// <summary>
		/// A value of True indicates that this project is to be created from a template.
		/// </summary>
		public bool IsProjectCreateRequired
		{
			get{ return _isProjectCreateRequired; }
			set{ _isProjectCreateRequired = value; }
		}

		/// <summary>
		/// A value of True indicates that the primary project was selected during the wizard selection.
		/// </summary>
		public bool IsPrimaryProject
		{
			get{ return _isPrimaryProject; }
			set{ _isPrimaryProject = value; }
		}

		/// <summary>
		/// Create a base project for this requested project if specified. 
		/// </summary>
		/// <param name="objBaseGenerator"></param>
		public void CreateProject(BaseGenerator objBaseGenerator)
		{
			// When false, nothing is created and the existing _proj is kept, which may still be
			// null if no project was ever supplied.
			if (_isProjectCreateRequired)
			{
				// The solution comes from the shared wizard parameters, not from this request, so
				// it must be set up before this call.
				Solution sol = ParamCache.GlobalWizardParams.ApplicationObject.Solution;
				// Replaces any Project passed to the constructor or set through Project, so later
				// calls such as AddReferences act on the newly created project.
				_proj = objBaseGenerator.AddMainProject(sol, _templatePath, _fullPath, _projNodeName);
			}
		}

		/// <summary>
		/// Add new Project and Dll references to this project
		/// </summary>
		public void AddReferences(BaseGenerator objBaseGenerator)
		{
			// Uses _proj as it stands, so for a request that needs creating, CreateProject must
			// run first or references go to a null or old project.
			Solution sol = ParamCache.GlobalWizardParams.ApplicationObject.Solution;
			// Both lists are enumerated as strings, so any non-string entry throws
			// InvalidCastException; project references are added before DLL references.
			foreach(string item in ProjectReferences) objBaseGenerator.AddProjectReference(sol, _proj, item);
			foreach(string item in ProjectReferenceDLLs) objBaseGenerator.AddProjectReferenceDLL(sol, _proj, item);
		}
	}
}
