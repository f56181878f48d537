// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace VisualStudio
{
    /// <summary>
    /// A project: its project file, the items under its folder and its references.
    /// Save writes the project file as a short XML list of them.
    /// </summary>
    public class VsProject : EnvDTE.Project
    {
        private readonly VsSolution solution;
        private readonly VsProjectItems items;
        private readonly VsLangProject langProject;

        internal VsProject(VsSolution solution, string fileName)
        {
            this.solution = solution;
            FullName = fileName;
            Name = Path.GetFileNameWithoutExtension(fileName);
            items = new VsProjectItems(this, this, Path.GetDirectoryName(fileName));
            langProject = new VsLangProject(this);
        }

        /// <summary>The project's identity in the solution file.</summary>
        internal string Guid { get; } = System.Guid.NewGuid().ToString("B").ToUpperInvariant();

        internal VsProjectItems Items => items;

        public string Name { get; set; }
        public string FullName { get; }
        public string FileName => FullName;
        public string UniqueName => VsSolution.RelativePath(solution.Folder, FullName);
        public EnvDTE.ProjectItems ProjectItems => items;
        public object Object => langProject;
        public EnvDTE.DTE DTE => solution.DTE;
        public bool Saved { get; set; }

        /// <summary>The project type: Visual Basic for a .vbproj file, C# otherwise.</summary>
        public string Kind => Path.GetExtension(FullName).Equals(".vbproj", StringComparison.OrdinalIgnoreCase)
            ? VSLangProj.PrjKind.prjKindVBProject
            : VSLangProj.PrjKind.prjKindCSharpProject;

        /// <summary>Writes the items (nested items inside their parent) and references to FileName, or to the project file.</summary>
        public void Save(string FileName)
        {
            string folder = Path.GetDirectoryName(FullName);
            XElement ItemElement(VsProjectItem item) => new XElement("Item",
                new XAttribute("Include", VsSolution.RelativePath(folder, item.Path)),
                item.Nested.List.Select(ItemElement));
            var project = new XElement("Project",
                new XComment(" Items and references of " + Name + ", as the Visual Studio stand-in keeps them. "),
                new XElement("ItemGroup", items.List.Select(ItemElement)),
                new XElement("ItemGroup", langProject.ReferenceList.List.Select(r => r.SourceProject == null
                    ? new XElement("Reference", new XAttribute("Include", r.Path))
                    : new XElement("ProjectReference", new XAttribute("Include", r.SourceProject.Name)))));
            project.Save(string.IsNullOrEmpty(FileName) ? FullName : FileName);
            Saved = true;
        }

        public void SaveAs(string NewFileName) => throw new NotImplementedException();
        public void Delete() => throw new NotImplementedException();
        public bool IsDirty { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public EnvDTE.Projects Collection => throw new NotImplementedException();
        public EnvDTE.Properties Properties => throw new NotImplementedException();
        public object get_Extender(string ExtenderName) => throw new NotImplementedException();
        public object ExtenderNames => throw new NotImplementedException();
        public string ExtenderCATID => throw new NotImplementedException();
        public EnvDTE.ConfigurationManager ConfigurationManager => throw new NotImplementedException();
        public EnvDTE.Globals Globals => throw new NotImplementedException();
        public EnvDTE.ProjectItem ParentProjectItem => throw new NotImplementedException();
        public EnvDTE.CodeModel CodeModel => throw new NotImplementedException();
    }
}
