// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;

namespace VisualStudio
{
    /// <summary>
    /// The references of a project: files (assemblies) and other projects of the solution.
    /// </summary>
    public class VsReferences : VSLangProj.References
    {
        private readonly VsLangProject parent;
        private readonly VsProject project;

        internal VsReferences(VsLangProject parent, VsProject project)
        {
            this.parent = parent;
            this.project = project;
        }

        internal List<VsReference> List { get; } = new List<VsReference>();

        public EnvDTE.DTE DTE => project.DTE;
        public object Parent => parent;
        public EnvDTE.Project ContainingProject => project;
        public int Count => List.Count;

        /// <summary>Adds a reference to a file: its name is the file name without extension.</summary>
        public VSLangProj.Reference Add(string bstrPath)
        {
            return Added(new VsReference(this, Path.GetFileNameWithoutExtension(bstrPath), bstrPath, null));
        }

        /// <summary>Adds a reference to another project: its name is the project's name.</summary>
        public VSLangProj.Reference AddProject(EnvDTE.Project pProject)
        {
            return Added(new VsReference(this, pProject.Name, null, pProject));
        }

        /// <summary>The reference at a 1-based position, or the reference of that name.</summary>
        public VSLangProj.Reference Item(object index)
        {
            if (!(index is string name))
            {
                return List[Convert.ToInt32(index) - 1];
            }
            return Find(name) ?? throw new ArgumentException("No reference named " + name + ".", nameof(index));
        }

        /// <summary>The reference of that name, or null.</summary>
        public VSLangProj.Reference Find(string bstrIdentity)
        {
            return List.Find(r => string.Equals(r.Name, bstrIdentity, StringComparison.OrdinalIgnoreCase));
        }

        public IEnumerator GetEnumerator() => List.ToArray().GetEnumerator();

        private VsReference Added(VsReference reference)
        {
            List.Add(reference);
            project.Saved = false;
            return reference;
        }

        public VSLangProj.Reference AddActiveX(string bstrTypeLibGuid, int lMajorVer, int lMinorVer, int lLocaleId, string bstrWrapperTool) => throw new NotImplementedException();
    }
}
