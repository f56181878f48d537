// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.IO;

namespace VisualStudio
{
    /// <summary>
    /// One file of a project, with the items nested under it.
    /// </summary>
    public class VsProjectItem : EnvDTE.ProjectItem
    {
        internal VsProjectItem(VsProjectItems owner, string path)
        {
            Owner = owner;
            Path = path;
            Nested = new VsProjectItems(this, (VsProject)owner.ContainingProject, System.IO.Path.GetDirectoryName(path));
        }

        /// <summary>The collection that holds the item.</summary>
        internal VsProjectItems Owner { get; set; }

        /// <summary>The full path of the file.</summary>
        internal string Path { get; }

        internal VsProjectItems Nested { get; }

        public string Name
        {
            get => System.IO.Path.GetFileName(Path);
            set => throw new NotImplementedException();
        }

        public string get_FileNames(short index) => Path;
        public short FileCount => 1;
        public EnvDTE.ProjectItems ProjectItems => Nested;
        public EnvDTE.Project ContainingProject => Owner.ContainingProject;
        public EnvDTE.ProjectItems Collection => Owner;
        public bool Saved { get; set; } = true;
        public string Kind => EnvDTE.Constants.vsProjectItemKindPhysicalFile;

        /// <summary>Takes the item out of its collection; the file stays.</summary>
        public void Remove()
        {
            Owner.List.Remove(this);
            ((VsProject)ContainingProject).Saved = false;
        }

        /// <summary>Takes the item out of its collection and deletes the file.</summary>
        public void Delete()
        {
            Remove();
            File.Delete(Path);
        }

        /// <summary>The stand-in has no windows: returns null.</summary>
        public EnvDTE.Window Open(string ViewKind) => null;

        public bool SaveAs(string NewFileName) => throw new NotImplementedException();
        public void ExpandView() => throw new NotImplementedException();
        public void Save(string FileName) => throw new NotImplementedException();
        public bool IsDirty { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public EnvDTE.Properties Properties => throw new NotImplementedException();
        public EnvDTE.DTE DTE => throw new NotImplementedException();
        public bool get_IsOpen(string ViewKind) => throw new NotImplementedException();
        public object Object => throw new NotImplementedException();
        public object get_Extender(string ExtenderName) => throw new NotImplementedException();
        public object ExtenderNames => throw new NotImplementedException();
        public string ExtenderCATID => throw new NotImplementedException();
        public EnvDTE.ConfigurationManager ConfigurationManager => throw new NotImplementedException();
        public EnvDTE.FileCodeModel FileCodeModel => throw new NotImplementedException();
        public EnvDTE.Document Document => throw new NotImplementedException();
        public EnvDTE.Project SubProject => throw new NotImplementedException();
    }
}
