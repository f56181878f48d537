using System.Xml;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// Reads the project definitions of a build into a solution request and creates the projects.
	/// The definition file lists one Project element per project:
	/// &lt;Project Name="" NodeName="" FileName="" TemplatePath="" FullPath="" ParentName=""
	/// CreateRequired="true" Primary="false"&gt; with TemplateGroup, ProjectReference and
	/// ProjectReferenceDLL child elements.
	/// </summary>
	public class GeneratorController
	{
		private readonly GenerateSolutionRequest request;
		private readonly BaseGenerator generator;

		public GeneratorController(GenerateSolutionRequest objGenerateSolutionRequest, BaseGenerator objBaseGenerator, string definitionPath)
		{
			request = objGenerateSolutionRequest;
			generator = objBaseGenerator;
			XmlDocument definition = new XmlDocument();
			definition.Load(definitionPath);
			foreach (XmlElement node in definition.DocumentElement.SelectNodes("Project"))
			{
				GenerateProjectRequest project = new GenerateProjectRequest();
				project.ProjectName = node.GetAttribute("Name");
				project.CreateProjectNodeName = node.GetAttribute("NodeName");
				project.CreateProjectFileName = node.GetAttribute("FileName");
				project.CreateTemplatePath = node.GetAttribute("TemplatePath");
				project.CreateFullPath = node.GetAttribute("FullPath");
				project.ParentProjectName = node.GetAttribute("ParentName");
				project.IsProjectCreateRequired = node.GetAttribute("CreateRequired") == "true";
				project.IsPrimaryProject = node.GetAttribute("Primary") == "true";
				AddTexts(node, "TemplateGroup", project.TemplateGroups);
				AddTexts(node, "ProjectReference", project.ProjectReferences);
				AddTexts(node, "ProjectReferenceDLL", project.ProjectReferenceDLLs);
				request.GenerateProjectItems.Add(project);
			}
		}

		public void CreateAllProjects()
		{
			foreach (GenerateProjectRequest project in request.GenerateProjectItems)
			{
				project.CreateProject(generator);
			}
		}

		private static void AddTexts(XmlElement node, string childName, System.Collections.ArrayList list)
		{
			foreach (XmlElement child in node.SelectNodes(childName))
			{
				list.Add(child.InnerText);
			}
		}
	}
}
