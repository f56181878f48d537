/*
 * Exercises the template generator. A helper runs one template from the Templates folder beside
 * the test assembly into a fresh temporary file and returns that file's text, or null when nothing
 * was written. The tests cover Visual Basic and C# templates, templates that fail to compile or
 * abort and must leave no output, preservation regions that survive regeneration, and project
 * creation from an XML project list. They also cover progress events and the text and XML helpers.
 * Parameters come from the static ParamCache, which tests reset with InitCache before filling it.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.Parameters;
using VisualStudio;
using Xunit;

namespace BaseServices.Tests
{
    public class BaseGeneratorTests
    {
        private static readonly string TemplateDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates");

        private static string Run(string template, string existingOutput = null)
        {
            // A new folder name on each call, so runs never see each other's output.
            string output = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "Out.txt");
            if (existingOutput != null)
            {
                // Only when earlier output is given does the helper create the folder and seed the
                // file with it, which the preservation test needs.
                Directory.CreateDirectory(Path.GetDirectoryName(output));
                File.WriteAllText(output, existingOutput);
            }
            new BaseGenerator().ExecuteTemplate(null, null, new string[0], new string[0], "Global", template, output, TemplateDir, false, false);
            // Null distinguishes "no file written" from a file that is empty.
            return File.Exists(output) ? File.ReadAllText(output) : null;
        }

        [Fact]
        public void VisualBasicAndCSharpTemplatesWriteTheirOutput()
        {
            // The cache is shared across tests, so it is reset before the Namespace value is
            // added.
            ParamCache.InitCache();
            ParamCache.GlobalWizardParams.AddCustomParam("Namespace", "Orders.Web");

            // Both templates substitute the Namespace value. The Visual Basic output ends with a
            // tab after its comment, and the C# output does not.
            Assert.Equal("Namespace Orders.Web" + Environment.NewLine + "' end\t", Run("Greeting.vb"));
            Assert.Equal("namespace Orders.Web" + Environment.NewLine + "// end", Run("Greeting.cs"));
        }

        [Fact]
        public void BrokenOrAbortedTemplateWritesNothing()
        {
            StringWriter log = new StringWriter();
            TextWriterTraceListener listener = new TextWriterTraceListener(log);
            // Captures the trace output where the generator logs compile errors. Removal sits in
            // finally so the listener never stays attached after a failed assertion.
            Trace.Listeners.Add(listener);
            try
            {
                Assert.Null(Run("Broken.vb"));
                Assert.Null(Run("Aborting.vb"));
            }
            finally
            {
                Trace.Listeners.Remove(listener);
            }
            listener.Flush();
            // The broken template's undeclared name shows up in the logged error.
            Assert.Contains("UndeclaredName", log.ToString());
        }

        [Fact]
        public void PreservedRegionKeepsTheUsersText()
        {
            string first = Run("Preserving.vb");
            string begin = "<!-- CodePreservationRegion ExtraButtons -->";
            // Puts user markup just after the region's opening marker, as a user editing the
            // generated file would.
            string edited = first.Replace(begin, begin + "<input id=\"mine\" />");

            // Regenerates over the edited file.
            string regenerated = Run("Preserving.vb", edited);

            // Guards against a trivial pass: if the replace changed nothing, the equality below
            // would prove nothing.
            Assert.NotEqual(first, edited);
            // Regeneration reproduces the edited text exactly, so the region's content was kept.
            Assert.Equal(edited, regenerated);
        }

        [Fact]
        public void ProjectRequestsCreateTheProjectsAndAddTheirReferences()
        {
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());
            string template = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ProjectTemplate", "Web.vbproj");
            // Path.Combine with one argument returns it unchanged, so the definition file is
            // folder + ".xml", beside the folder rather than inside it.
            string definition = Path.Combine(folder + ".xml");
            // Business is listed first. Web is primary and references Business by name and a
            // library by its path.
            File.WriteAllText(definition, "<Projects>"
                + "<Project Name='Business' NodeName='Business' TemplatePath='" + template + "' FullPath='" + Path.Combine(folder, "Business") + "' CreateRequired='true' />"
                + "<Project Name='Web' NodeName='Web' TemplatePath='" + template + "' FullPath='" + Path.Combine(folder, "Web") + "' CreateRequired='true' Primary='true'>"
                + "<ProjectReference>Business</ProjectReference><ProjectReferenceDLL>/opt/lib/Catalytic.Framework.dll</ProjectReferenceDLL></Project>"
                + "</Projects>");
            VsDte dte = new VsDte(folder);
            ParamCache.InitCache();
            // The generator gets the DTE through the global parameters, not through the request.
            ParamCache.GlobalWizardParams.ApplicationObject = dte;
            BaseGenerator generator = new BaseGenerator();
            GenerateSolutionRequest request = new GenerateSolutionRequest(dte.Solution);

            GeneratorController controller = new GeneratorController(request, generator, definition);
            // True as soon as the controller has read a definition with CreateRequired set.
            Assert.True(request.IsProjectCreateRequired);
            controller.CreateAllProjects();
            request.AddReferences(generator);

            Assert.True(File.Exists(Path.Combine(folder, "Web", "Web.vbproj")));
            // The indexer finds the project under the lower-case key "web", while the project's
            // name stays "Web".
            GenerateProjectRequest web = request.GenerateProjectItems["web"];
            Assert.True(web.IsPrimaryProject);
            Assert.Equal("Web", web.Project.Name);
            List<VSLangProj.Reference> added = ((VSLangProj.VSProject)web.Project.Object).References.Cast<VSLangProj.Reference>().ToList();
            // References appear in the order of the XML elements: the project reference first,
            // then the library.
            Assert.Same(request.GenerateProjectItems[0].Project, added[0].SourceProject);
            Assert.Equal("/opt/lib/Catalytic.Framework.dll", added[1].Path);
        }

        [Fact]
        public void ProgressReachesASubscriber()
        {
            BaseGenerator generator = new BaseGenerator();
            // With 8 items, PercentageComplete(2) gives 2 / 8 = 25.
            generator.TotalItems = 8;
            List<string> seen = new List<string>();
            generator.GenerateStatusEvent += (sender, e) => seen.Add(e.SchemaItem + " " + e.PercentageComplete);

            generator.StatusChanged("Orders.aspx", generator.PercentageComplete(2));

            // Exactly one event, carrying the item name and 25.
            Assert.Equal(new[] { "Orders.aspx 25" }, seen);
        }

        [Fact]
        public void TextRules()
        {
            BaseGenerator generator = new BaseGenerator();

            // Quotes become \", a backslash becomes \\, CR becomes \r and LF becomes \n. Trace:
            // say "hi"\n plus CR LF becomes say \"hi\"\\n\r\n.
            Assert.Equal("say \\\"hi\\\"\\\\n\\r\\n", generator.EscapedCS("say \"hi\"\\n\r\n"));
            // All five XML entities are escaped, including both of the doubled ampersands.
            Assert.Equal("a &lt; b &amp;&amp; c &gt; &quot;d&quot; &apos;e&apos;", generator.EscapedXML("a < b && c > \"d\" 'e'"));
            // Underscores and spaces are dropped and each word's first letter is raised:
            // "order_details ID" becomes "OrderDetailsID", with "ID" left as it was.
            Assert.Equal("OrderDetailsID", BaseGenerator.PascalCaseName("order_details ID"));
            Assert.Equal("", BaseGenerator.PascalCaseName(""));
            // Cut to 8 characters: "Description" becomes "Descript", while a shorter string comes
            // back unchanged.
            Assert.Equal("Descript", generator.Truncate("Description", 8));
            Assert.Equal("Short", generator.Truncate("Short", 8));
        }

        [Fact]
        public void XmlElementLookup()
        {
            BaseGenerator generator = new BaseGenerator();
            string xml = "<ColumnDisplayType><ControlType>checkbox</ControlType><TrueValue>Y</TrueValue></ColumnDisplayType>";

            Assert.Equal("checkbox", generator.GetXMLElement(xml, "ControlType"));
            // A missing element gives the empty string, or the default when one is passed.
            Assert.Equal("", generator.GetXMLElement(xml, "LookupTable"));
            Assert.Equal("N", generator.GetXMLElement(xml, "FalseValue", "N"));
            // Text that is not XML also yields the default.
            Assert.Equal("N", generator.GetXMLElement("QueryString", "FalseValue", "N"));
            // Malformed XML yields the empty string instead of throwing.
            Assert.Equal("", generator.GetXMLElement("<broken", "ControlType"));
        }
    }
}
