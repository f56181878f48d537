// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.Collections;
using System.Collections.Generic;

namespace VisualStudio
{
    /// <summary>
    /// The projects of the solution, in the order they were added.
    /// </summary>
    public class VsProjects : EnvDTE.Projects
    {
        private readonly VsDte dte;

        internal VsProjects(VsDte dte)
        {
            this.dte = dte;
        }

        internal List<VsProject> List { get; } = new List<VsProject>();

        public EnvDTE.DTE Parent => dte;
        public EnvDTE.DTE DTE => dte;
        public int Count => List.Count;

        /// <summary>The project at a 1-based position, or the project of that name.</summary>
        public EnvDTE.Project Item(object index)
        {
            if (!(index is string name))
            {
                return List[Convert.ToInt32(index) - 1];
            }
            return List.Find(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                ?? throw new ArgumentException("No project named " + name + ".", nameof(index));
        }

        public IEnumerator GetEnumerator() => List.ToArray().GetEnumerator();

        public EnvDTE.Properties Properties => throw new NotImplementedException();
        public string Kind => throw new NotImplementedException();
    }
}
