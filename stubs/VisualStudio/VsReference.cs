// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;

namespace VisualStudio
{
    /// <summary>
    /// One reference of a project: a file (Path) or another project (SourceProject).
    /// </summary>
    public class VsReference : VSLangProj.Reference
    {
        private readonly VsReferences collection;

        internal VsReference(VsReferences collection, string name, string path, EnvDTE.Project sourceProject)
        {
            this.collection = collection;
            Name = name;
            Path = path;
            SourceProject = sourceProject;
        }

        public string Name { get; }
        public string Path { get; }
        public EnvDTE.Project SourceProject { get; }
        public VSLangProj.prjReferenceType Type => VSLangProj.prjReferenceType.prjReferenceTypeAssembly;
        public EnvDTE.Project ContainingProject => collection.ContainingProject;

        /// <summary>Takes the reference out of its project.</summary>
        public void Remove()
        {
            collection.List.Remove(this);
            ((VsProject)ContainingProject).Saved = false;
        }

        public EnvDTE.DTE DTE => throw new NotImplementedException();
        public VSLangProj.References Collection => throw new NotImplementedException();
        public string Identity => throw new NotImplementedException();
        public string Description => throw new NotImplementedException();
        public string Culture => throw new NotImplementedException();
        public int MajorVersion => throw new NotImplementedException();
        public int MinorVersion => throw new NotImplementedException();
        public int RevisionNumber => throw new NotImplementedException();
        public int BuildNumber => throw new NotImplementedException();
        public bool StrongName => throw new NotImplementedException();
        public bool CopyLocal { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public object get_Extender(string ExtenderName) => throw new NotImplementedException();
        public object ExtenderNames => throw new NotImplementedException();
        public string ExtenderCATID => throw new NotImplementedException();
        public string PublicKeyToken => throw new NotImplementedException();
        public string Version => throw new NotImplementedException();
    }
}
