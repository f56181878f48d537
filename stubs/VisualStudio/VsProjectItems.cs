// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;

namespace VisualStudio
{
    /// <summary>
    /// The items of a project, or the items nested under an item (such as a designer file under its form).
    /// </summary>
    public class VsProjectItems : EnvDTE.ProjectItems
    {
        private readonly object parent;
        private readonly VsProject project;
        private readonly string folder;

        internal VsProjectItems(object parent, VsProject project, string folder)
        {
            this.parent = parent;
            this.project = project;
            this.folder = folder;
        }

        internal List<VsProjectItem> List { get; } = new List<VsProjectItem>();

        public object Parent => parent;
        public EnvDTE.Project ContainingProject => project;
        public int Count => List.Count;
        public string Kind => parent is VsProjectItem item ? item.Kind : project.Kind;

        /// <summary>
        /// Adds the file without copying it. A file that the project already holds gives its item,
        /// moved here if it was elsewhere in the project.
        /// </summary>
        public EnvDTE.ProjectItem AddFromFile(string FileName)
        {
            string path = System.IO.Path.GetFullPath(FileName);
            VsProjectItem item = project.Items.Find(path);
            if (item == null)
            {
                item = new VsProjectItem(this, path);
            }
            else if (item.Collection != this)
            {
                item.Remove();
                item.Owner = this;
            }
            if (!List.Contains(item))
            {
                List.Add(item);
                project.Saved = false;
            }
            return item;
        }

        /// <summary>Copies the file into this collection's folder, then adds the copy.</summary>
        public EnvDTE.ProjectItem AddFromFileCopy(string FilePath)
        {
            string source = System.IO.Path.GetFullPath(FilePath);
            string copy = System.IO.Path.Combine(folder, System.IO.Path.GetFileName(source));
            if (source != copy)
            {
                System.IO.Directory.CreateDirectory(folder);
                File.Copy(source, copy, true);
            }
            return AddFromFile(copy);
        }

        /// <summary>Adds every file under the folder; returns null, as the stand-in has no folder items.</summary>
        public EnvDTE.ProjectItem AddFromDirectory(string Directory)
        {
            foreach (string file in System.IO.Directory.GetFiles(Directory, "*", SearchOption.AllDirectories))
            {
                AddFromFile(file);
            }
            return null;
        }

        /// <summary>The item at a 1-based position, or the item of that name.</summary>
        public EnvDTE.ProjectItem Item(object index)
        {
            if (!(index is string name))
            {
                return List[Convert.ToInt32(index) - 1];
            }
            return List.Find(i => string.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase))
                ?? throw new ArgumentException("No item named " + name + ".", nameof(index));
        }

        public IEnumerator GetEnumerator() => List.ToArray().GetEnumerator();

        /// <summary>The item of that full path here or nested deeper, or null.</summary>
        internal VsProjectItem Find(string path)
        {
            foreach (VsProjectItem item in List)
            {
                VsProjectItem found = item.Path == path ? item : item.Nested.Find(path);
                if (found != null)
                {
                    return found;
                }
            }
            return null;
        }

        public EnvDTE.ProjectItem AddFromTemplate(string FileName, string Name) => throw new NotImplementedException();
        public EnvDTE.ProjectItem AddFolder(string Name, string Kind) => throw new NotImplementedException();
        public EnvDTE.DTE DTE => throw new NotImplementedException();
    }
}
