using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security;
using System.Text;
using System.Xml;
using Microsoft.CodeAnalysis;
using Microsoft.CodeAnalysis.CSharp;
using Microsoft.CodeAnalysis.Emit;
using Microsoft.CodeAnalysis.VisualBasic;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.Generate;
using PelnoBex.BaseServices.MetaData;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.RegistryHelper;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// The engine under the schema generator. It compiles a template's source (Visual Basic or
	/// C#) in memory, runs its Template.GenerateCode with this generator, and writes what the
	/// template wrote to the output file. Templates read the wizard parameters through Parameters
	/// and its family, and record the generated application's menu and page tabs, which
	/// SerializeParametersSQL stores in the application's database.
	/// </summary>
	public class BaseGenerator
	{
		public delegate void GenerateStatusEventHandler(object sender, SchemaEventArgs e);

		public event GenerateStatusEventHandler GenerateStatusEvent;

		/// <summary>
		/// The application's connections, at first those the wizard's connection page holds; the
		/// first one flagged IsFirstConnection, or else the first one, is its primary connection.
		/// </summary>
		public ArrayList ConnectionItems = PelnoBex.BaseServices.ConnectionItem.ConnectionItemHelper.GetConnectionItems();

		private static readonly Dictionary<string, Type> compiledTemplates = new Dictionary<string, Type>(StringComparer.OrdinalIgnoreCase);

		private readonly DataTable menuRecords = MetaDataHelper.NewMenuTable();
		private readonly DataTable pageRecords = MetaDataHelper.NewPageTable();
		private StringBuilder output = new StringBuilder();
		private string existingOutput = "";

		public BaseGenerator()
		{
		}

		/// <summary>
		/// The Visual Studio automation object that started the wizard.
		/// </summary>
		public EnvDTE.DTE DTE
		{
			get { return ParamCache.GlobalWizardParams.ApplicationObject; }
		}

		#region Template API

		public void Write(string text)
		{
			output.Append(text);
		}

		public void WriteLine(string text)
		{
			output.Append(text).Append(Environment.NewLine);
		}

		/// <summary>
		/// The wizard parameter, or "" when it is missing.
		/// </summary>
		public string Parameters(string name)
		{
			return ParamCache.GlobalWizardParams.FindCustomParam(name);
		}

		public string ParametersWithDefault(string name, string defaultValue)
		{
			return ParamCache.GlobalWizardParams.FindCustomParamWithDefault(name, defaultValue);
		}

		/// <summary>
		/// A parameter of one table.
		/// </summary>
		public string ParametersWithDefault(string connectionName, string schemaName, string tableName, string name, string defaultValue)
		{
			return ParamCache.GlobalWizardParams.FindCustomParamWithDefault(connectionName, schemaName, tableName, name, defaultValue);
		}

		/// <summary>
		/// False when the parameter is missing or no flag.
		/// </summary>
		public bool ParametersBoolean(string name)
		{
			return ParametersBooleanWithDefault(name, false);
		}

		public bool ParametersBooleanWithDefault(string name, bool defaultValue)
		{
			return ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(name, defaultValue);
		}

		/// <summary>
		/// The text escaped for a C# string literal.
		/// </summary>
		public string EscapedCS(string text)
		{
			return text.Replace("\\", "\\\\").Replace("\"", "\\\"").Replace("\r", "\\r").Replace("\n", "\\n").Replace("\t", "\\t");
		}

		/// <summary>
		/// The text escaped for XML content or an attribute value.
		/// </summary>
		public string EscapedXML(string text)
		{
			return SecurityElement.Escape(text);
		}

		/// <summary>
		/// Each word of the name starts with a capital and the words are joined; anything but
		/// letters and digits separates words. The rest of each word stays as it is.
		/// </summary>
		public static string PascalCaseName(string name)
		{
			StringBuilder pascal = new StringBuilder();
			bool wordStart = true;
			foreach (char c in name)
			{
				if (!char.IsLetterOrDigit(c))
				{
					wordStart = true;
					continue;
				}
				pascal.Append(wordStart ? char.ToUpperInvariant(c) : c);
				wordStart = false;
			}
			return pascal.ToString();
		}

		public string Truncate(string text, int length)
		{
			return text.Length > length ? text.Substring(0, length) : text;
		}

		/// <summary>
		/// The named region's markers with the text that the existing output file holds between
		/// them, so that the user's own text survives regeneration.
		/// </summary>
		public string CodePreservationRegion(string name)
		{
			string begin = "<!-- CodePreservationRegion " + name + " -->";
			string end = "<!-- EndCodePreservationRegion " + name + " -->";
			int start = existingOutput.IndexOf(begin, StringComparison.Ordinal);
			int stop = start < 0 ? -1 : existingOutput.IndexOf(end, start + begin.Length, StringComparison.Ordinal);
			string kept = stop < 0 ? Environment.NewLine : existingOutput.Substring(start + begin.Length, stop - start - begin.Length);
			return begin + kept + end;
		}

		public string GetXMLElement(string xml, string elementName)
		{
			return GetXMLElement(xml, elementName, "");
		}

		/// <summary>
		/// The text of the first element of that name in the XML fragment; the default when there
		/// is none or the text is no XML.
		/// </summary>
		public string GetXMLElement(string xml, string elementName, string defaultValue)
		{
			try
			{
				XmlDocument doc = new XmlDocument();
				doc.LoadXml("<root>" + xml + "</root>");
				XmlNodeList elements = doc.GetElementsByTagName(elementName);
				return elements.Count > 0 ? elements[0].InnerText : defaultValue;
			}
			catch (XmlException)
			{
				return defaultValue;
			}
		}

		public void AddMenuRecord(string parentMenuId, string label, string image, bool display, string url, string requiredFields)
		{
			AddMenuRecord(parentMenuId, label, image, "", "", display, url, requiredFields, "");
		}

		public void AddMenuRecord(string parentMenuId, string label, string image, string connectionName, string nameSpace, bool display, string url, string requiredFields)
		{
			AddMenuRecord(parentMenuId, label, image, connectionName, nameSpace, display, url, requiredFields, "");
		}

		/// <summary>
		/// Adds a menu record and returns its actual name: the label, numbered when another record
		/// already has it.
		/// </summary>
		public string AddMenuRecord(string parentName, string label, string image, bool display, string url, string requiredFields, string folderOption)
		{
			return AddMenuRecord(parentName, label, image, "", "", display, url, requiredFields, folderOption);
		}

		public void AddPageRecord(string groupName, string description, string parentIdFieldName, string fkField, string nameSpace, string pageUrl, string requiredFields)
		{
			pageRecords.Rows.Add(groupName, description, parentIdFieldName, fkField, nameSpace, pageUrl, requiredFields);
		}

		private string AddMenuRecord(string parentMenuId, string label, string image, string connectionName, string nameSpace, bool display, string url, string requiredFields, string folderOption)
		{
			string name = label;
			for (int n = 2; menuRecords.Rows.Cast<DataRow>().Any(row => (string)row["Label"] == name); n++)
			{
				name = label + n;
			}
			int menuId = menuRecords.Rows.Count + 1;
			menuRecords.Rows.Add(menuId, parentMenuId, name, image, connectionName, nameSpace == "" ? Parameters("NameSpace") : nameSpace, display ? 1 : 0, "Menu", menuId, url, requiredFields, folderOption);
			return name;
		}

		#endregion

		#region Templates

		public bool TemplateFileExists(string templatePath, string templateDir)
		{
			return File.Exists(PathCombine(templateDir, templatePath));
		}

		/// <summary>
		/// Runs the template templateGroup\templatePath and writes its text to outputPath, adding
		/// the file to the project when asked. A template that does not compile is logged with its
		/// errors, and one that throws GenerateAbortException is skipped; neither writes anything.
		/// </summary>
		public void ExecuteTemplate(EnvDTE.Project proj, EnvDTE.Solution soln, string[] refAssemblies, string[] importNamespaces, string templateScope, string templatePath, string outputPath, string templateGroup, bool addToProject, bool formatDocument)
		{
			Type templateType = CompileTemplate(PathCombine(templateGroup, templatePath), refAssemblies, importNamespaces);
			if (templateType == null)
			{
				return;
			}
			existingOutput = File.Exists(outputPath) ? File.ReadAllText(outputPath) : "";
			output = new StringBuilder();
			try
			{
				templateType.GetMethod("GenerateCode").Invoke(Activator.CreateInstance(templateType), new object[] { this });
			}
			catch (TargetInvocationException ex) when (ex.InnerException is GenerateAbortException)
			{
				return;
			}
			CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(outputPath)));
			File.WriteAllText(outputPath, output.ToString());
			if (addToProject && proj != null)
			{
				EnvDTE.ProjectItem item = proj.ProjectItems.AddFromFile(outputPath);
				if (formatDocument)
				{
					item.Open(EnvDTE.Constants.vsViewKindCode);
					DTE.ExecuteCommand("Edit.FormatDocument", "");
				}
			}
		}

		/// <summary>
		/// The Template class of the source file, compiled once; null when it does not compile. An
		/// import that is no namespace name is left out.
		/// </summary>
		private Type CompileTemplate(string sourcePath, string[] refAssemblies, string[] importNamespaces)
		{
			Type templateType;
			if (compiledTemplates.TryGetValue(sourcePath, out templateType))
			{
				return templateType;
			}
			importNamespaces = importNamespaces.Where(ns => ns.Split('.').All(Microsoft.CodeAnalysis.CSharp.SyntaxFacts.IsValidIdentifier)).ToArray();
			List<MetadataReference> references = ReferenceLocations(refAssemblies).Select(location => (MetadataReference)MetadataReference.CreateFromFile(location)).ToList();
			string source = File.ReadAllText(sourcePath);
			string assemblyName = "Template" + Guid.NewGuid().ToString("N");
			Compilation compilation;
			if (Path.GetExtension(sourcePath).Equals(".cs", StringComparison.OrdinalIgnoreCase))
			{
				CSharpParseOptions options = new CSharpParseOptions(Microsoft.CodeAnalysis.CSharp.LanguageVersion.Latest);
				string usings = string.Concat(importNamespaces.Select(ns => "global using " + ns + ";\n"));
				compilation = CSharpCompilation.Create(assemblyName,
					new[] { CSharpSyntaxTree.ParseText(source, options, sourcePath), CSharpSyntaxTree.ParseText(usings, options) },
					references, new CSharpCompilationOptions(OutputKind.DynamicallyLinkedLibrary));
			}
			else
			{
				IEnumerable<GlobalImport> imports = GlobalImport.Parse(new[] { "System", "Microsoft.VisualBasic" }.Concat(importNamespaces));
				compilation = VisualBasicCompilation.Create(assemblyName,
					new[] { VisualBasicSyntaxTree.ParseText(source, path: sourcePath) },
					references, new VisualBasicCompilationOptions(OutputKind.DynamicallyLinkedLibrary, globalImports: imports));
			}
			using (MemoryStream image = new MemoryStream())
			{
				EmitResult result = compilation.Emit(image);
				if (!result.Success)
				{
					IEnumerable<Diagnostic> errors = result.Diagnostics.Where(d => d.Severity == DiagnosticSeverity.Error);
					ExceptionLogger.PublishCATException(new InvalidOperationException("The template " + sourcePath + " does not compile:" + Environment.NewLine + string.Join(Environment.NewLine, errors)));
					return null;
				}
				templateType = Assembly.Load(image.ToArray()).GetTypes().First(type => type.Name == "Template");
			}
			compiledTemplates[sourcePath] = templateType;
			return templateType;
		}

		/// <summary>
		/// The files of the assemblies that every template needs (the framework's core, Visual
		/// Basic's runtime, this engine and the generator with what they reference) and of those
		/// the request names, by path or by assembly name; a name that is no file here is left out.
		/// </summary>
		private IEnumerable<string> ReferenceLocations(string[] refAssemblies)
		{
			List<Assembly> assemblies = new List<Assembly> { typeof(object).Assembly, typeof(Uri).Assembly, typeof(Enumerable).Assembly, typeof(DataSet).Assembly, typeof(XmlDocument).Assembly, typeof(Microsoft.VisualBasic.Constants).Assembly };
			foreach (Assembly engine in new[] { typeof(BaseGenerator).Assembly, GetType().Assembly })
			{
				assemblies.Add(engine);
				assemblies.AddRange(engine.GetReferencedAssemblies().Select(Assembly.Load));
			}
			HashSet<string> locations = new HashSet<string>(assemblies.Select(assembly => assembly.Location), StringComparer.OrdinalIgnoreCase);
			string frameworkDir = Path.GetDirectoryName(typeof(object).Assembly.Location);
			foreach (string reference in refAssemblies)
			{
				string location = File.Exists(reference) ? reference : frameworkDir + Path.DirectorySeparatorChar + reference;
				if (File.Exists(location))
				{
					locations.Add(location);
				}
			}
			return locations;
		}

		#endregion

		#region Progress

		/// <summary>
		/// The number of steps that PercentageComplete counts against.
		/// </summary>
		public int TotalItems { get; set; }

		public int PercentageComplete(int current)
		{
			return TotalItems == 0 ? 0 : current * 100 / TotalItems;
		}

		/// <summary>
		/// Raises GenerateStatusEvent; a handler that throws is logged and does not stop the
		/// generation.
		/// </summary>
		public void StatusChanged(string message, int percentageComplete)
		{
			try
			{
				if (GenerateStatusEvent != null)
				{
					GenerateStatusEvent(this, new SchemaEventArgs(message, percentageComplete));
				}
			}
			catch (Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}
		}

		#endregion

		#region Files and folders

		/// <summary>
		/// The two parts joined; a rooted second part is returned as it is.
		/// </summary>
		public string PathCombine(string path1, string path2)
		{
			return Path.Combine(path1, path2);
		}

		public void CreateDirectory(string path)
		{
			Directory.CreateDirectory(path);
		}

		/// <summary>
		/// Copies the folder with its subfolders; existing files are overwritten when asked.
		/// </summary>
		public void DirectoryCopy(string sourceDir, string destinationDir, bool overwrite)
		{
			CreateDirectory(destinationDir);
			foreach (string file in Directory.GetFiles(sourceDir))
			{
				string target = PathCombine(destinationDir, Path.GetFileName(file));
				if (overwrite || !File.Exists(target))
				{
					File.Copy(file, target, true);
				}
			}
			foreach (string dir in Directory.GetDirectories(sourceDir))
			{
				DirectoryCopy(dir, PathCombine(destinationDir, Path.GetFileName(dir)), overwrite);
			}
		}

		/// <summary>
		/// The web server's root folder, as the machine's settings give it; "" when unset.
		/// </summary>
		public string IISRootDir()
		{
			return RegistryAccessor.GetLocalMachineStringValue(@"SOFTWARE\Microsoft\InetStp\PathWWWRoot");
		}

		/// <summary>
		/// The name that the project's files are grouped under: the project name that Visual
		/// Studio gave the wizard.
		/// </summary>
		public string GetProjectFileGroup()
		{
			return Parameters("ProjectName");
		}

		public void SerializeParameters(string file)
		{
			ParamCache.GlobalWizardParams.SerializeParameters(file);
		}

		/// <summary>
		/// Stores the parameters (as a parameter file's text), the menu records and the page
		/// records in the application's primary database, creating their tables when missing. The
		/// records they replace are those of the same projects that an earlier generation stored.
		/// </summary>
		public void SerializeParametersSQL()
		{
			string file = Path.GetTempFileName();
			SerializeParameters(file);
			DataTable parameters = OleDbHelper.NewTable("CatWizardParameters", "ProjectName", "Parameters");
			parameters.Rows.Add(Parameters("NameSpace"), File.ReadAllText(file));
			File.Delete(file);

			ConnectionItem primary = ConnectionItems.Cast<ConnectionItem>().FirstOrDefault(item => item.IsFirstConnection) ?? (ConnectionItem)ConnectionItems[0];
			string connectionString = primary.ConnectionString1;
			foreach (DataTable table in new[] { parameters, menuRecords, pageRecords })
			{
				string columns = string.Join(", ", table.Columns.Cast<DataColumn>().Select(column => column.ColumnName));
				string values = string.Join(", ", table.Columns.Cast<DataColumn>().Select(column => "@" + column.ColumnName));
				string[] projects = table.Rows.Cast<DataRow>().Select(row => (string)row["ProjectName"]).Concat(new[] { Parameters("NameSpace") }).Distinct().ToArray();
				OleDbHelper.CreateTable(connectionString, table);
				OleDbHelper.ExecuteNonQuery(connectionString, CommandType.Text, "DELETE FROM " + table.TableName + " WHERE ProjectName = ANY(@Projects)", OleDbHelper.Parameter("Projects", projects));
				foreach (DataRow row in table.Rows)
				{
					OleDbHelper.ExecuteNonQuery(connectionString, CommandType.Text, "INSERT INTO " + table.TableName + " (" + columns + ") VALUES (" + values + ")",
						table.Columns.Cast<DataColumn>().Select(column => OleDbHelper.Parameter(column.ColumnName, row[column])).ToArray());
				}
			}
		}

		#endregion

		#region Solution and projects

		/// <summary>
		/// Creates a project from the project template file and returns it.
		/// </summary>
		public EnvDTE.Project AddMainProject(EnvDTE.Solution soln, string templatePath, string fullPath, string projectNodeName)
		{
			return soln.AddFromTemplate(templatePath, fullPath, projectNodeName, false) ?? GetProjectFromName(soln, projectNodeName);
		}

		/// <summary>
		/// The solution's project of that name (its case ignored), or null.
		/// </summary>
		public EnvDTE.Project GetProjectFromName(EnvDTE.Solution soln, string nodeName)
		{
			foreach (EnvDTE.Project project in soln.Projects)
			{
				if (string.Equals(project.Name, nodeName, StringComparison.OrdinalIgnoreCase))
				{
					return project;
				}
			}
			return null;
		}

		public void AddProjectReference(EnvDTE.Solution soln, EnvDTE.Project proj, string projectName)
		{
			((VSLangProj.VSProject)proj.Object).References.AddProject(GetProjectFromName(soln, projectName));
		}

		public void AddProjectReferenceDLL(EnvDTE.Solution soln, EnvDTE.Project proj, string dllPath)
		{
			((VSLangProj.VSProject)proj.Object).References.Add(dllPath);
		}

		/// <summary>
		/// Makes the page the project's start page (Visual Studio's command on the page).
		/// </summary>
		public void SetAsStartPage(EnvDTE.Project proj, string page)
		{
			DTE.ExecuteCommand("Project.SetasStartPage", PathCombine(Path.GetDirectoryName(proj.FullName), page));
		}

		/// <summary>
		/// Moves each designer file (X.Designer.vb, X.aspx.designer.cs ...) under the item of its
		/// parent file X.vb, X.aspx ...
		/// </summary>
		public void ReparentDesignerFiles(EnvDTE.Project proj)
		{
			List<EnvDTE.ProjectItem> items = proj.ProjectItems.Cast<EnvDTE.ProjectItem>().ToList();
			foreach (EnvDTE.ProjectItem designer in items)
			{
				string name = designer.Name;
				int marker = name.IndexOf(".designer.", StringComparison.OrdinalIgnoreCase);
				if (marker < 0)
				{
					continue;
				}
				string parentName = name.Substring(0, marker);
				string parentWithExtension = parentName + Path.GetExtension(name);
				EnvDTE.ProjectItem parent = items.FirstOrDefault(item => item != designer && (string.Equals(item.Name, parentName, StringComparison.OrdinalIgnoreCase) || string.Equals(item.Name, parentWithExtension, StringComparison.OrdinalIgnoreCase)));
				if (parent != null)
				{
					parent.ProjectItems.AddFromFile(designer.get_FileNames(1));
				}
			}
		}

		/// <summary>
		/// Collapses the nodes of the solution tree unless they are to stay expanded.
		/// </summary>
		public void CloseAllNodes(bool closeNodes, bool collapseAll, bool keepExpanded)
		{
			if (closeNodes && collapseAll && !keepExpanded)
			{
				DTE.ExecuteCommand("SolutionExplorer.CollapseAll", "");
			}
		}

		#endregion
	}
}
