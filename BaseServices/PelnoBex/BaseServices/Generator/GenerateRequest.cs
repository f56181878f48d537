namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// One file to generate: the template that writes it, where it goes, and the object it is
	/// bound to (a table, or null for a project-level file).
	/// </summary>
	public class GenerateRequest
	{
		public enum OverwriteEnum
		{
			Default,
			AlwaysOverwrite,
			NeverOverwrite
		}

		public GenerateRequest(string outputPath, string templateScope, string templatePath, string statusMessage, object boundObject, OverwriteEnum overwriteExisting, bool formatDocument)
		{
			OutputPath = outputPath;
			TemplateScope = templateScope;
			TemplatePath = templatePath;
			StatusMessage = statusMessage;
			BoundObject = boundObject;
			OverwriteExisting = overwriteExisting;
			FormatDocument = formatDocument;
		}

		public string OutputPath { get; private set; }
		public string TemplateScope { get; private set; }
		public string TemplatePath { get; private set; }
		public string StatusMessage { get; private set; }
		public object BoundObject { get; private set; }
		public OverwriteEnum OverwriteExisting { get; private set; }
		public bool FormatDocument { get; private set; }
	}
}
