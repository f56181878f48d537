// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.Collections.Generic;
using System.IO;

namespace VisualStudio
{
    /// <summary>
    /// The automation object of the stand-in: one solution in a folder on disk, with commands that are only recorded.
    /// </summary>
    public class VsDte : EnvDTE.DTE
    {
        private readonly VsSolution solution;
        private readonly VsCommands commands;

        /// <summary>Creates an empty solution, named after the folder, in solutionFolder (created if missing).</summary>
        public VsDte(string solutionFolder)
        {
            solution = new VsSolution(this);
            commands = new VsCommands();
            string folder = Path.GetFullPath(solutionFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
            solution.Create(folder, Path.GetFileName(folder));
        }

        /// <summary>Every ExecuteCommand call, as "name args".</summary>
        public List<string> ExecutedCommands { get; } = new List<string>();

        public EnvDTE.Solution Solution => solution;
        public EnvDTE.Commands Commands => commands;
        /// <summary>
        /// A fixed string, unlike Visual Studio, whose Version reports the version of the running
        /// host.
        /// </summary>
        public string Version => "17.0";
        /// <summary>
        /// The path of the assembly that holds this class, where Visual Studio gives the path of
        /// its own executable.
        /// </summary>
        public string FullName => typeof(VsDte).Assembly.Location;
        public string Name => "Microsoft Visual Studio";

        /// <summary>
        /// Only records the call and never runs a command, unlike Visual Studio, which carries out
        /// the named command.
        /// </summary>
        public void ExecuteCommand(string CommandName, string CommandArgs)
        {
            ExecutedCommands.Add(string.IsNullOrEmpty(CommandArgs) ? CommandName : CommandName + " " + CommandArgs);
        }

        /// <summary>
        /// This member and all below it throw NotImplementedException, where Visual Studio's
        /// automation object carries out the call or returns the object asked for.
        /// </summary>
        public void Quit() => throw new NotImplementedException();
        public object GetObject(string Name) => throw new NotImplementedException();
        public EnvDTE.Window OpenFile(string ViewKind, string FileName) => throw new NotImplementedException();
        public EnvDTE.wizardResult LaunchWizard(string VSZFile, ref object[] ContextParams) => throw new NotImplementedException();
        public string SatelliteDllPath(string Path, string Name) => throw new NotImplementedException();
        public string FileName => throw new NotImplementedException();
        public object CommandBars => throw new NotImplementedException();
        public EnvDTE.Windows Windows => throw new NotImplementedException();
        public EnvDTE.Events Events => throw new NotImplementedException();
        public EnvDTE.AddIns AddIns => throw new NotImplementedException();
        public EnvDTE.Window MainWindow => throw new NotImplementedException();
        public EnvDTE.Window ActiveWindow => throw new NotImplementedException();
        public EnvDTE.vsDisplay DisplayMode { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public EnvDTE.Properties get_Properties(string Category, string Page) => throw new NotImplementedException();
        public EnvDTE.SelectedItems SelectedItems => throw new NotImplementedException();
        public string CommandLineArguments => throw new NotImplementedException();
        public bool get_IsOpenFile(string ViewKind, string FileName) => throw new NotImplementedException();
        public EnvDTE.DTE DTE => throw new NotImplementedException();
        public int LocaleID => throw new NotImplementedException();
        public EnvDTE.WindowConfigurations WindowConfigurations => throw new NotImplementedException();
        public EnvDTE.Documents Documents => throw new NotImplementedException();
        public EnvDTE.Document ActiveDocument => throw new NotImplementedException();
        public EnvDTE.Globals Globals => throw new NotImplementedException();
        public EnvDTE.StatusBar StatusBar => throw new NotImplementedException();
        public bool UserControl { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public EnvDTE.ObjectExtenders ObjectExtenders => throw new NotImplementedException();
        public EnvDTE.Find Find => throw new NotImplementedException();
        public EnvDTE.vsIDEMode Mode => throw new NotImplementedException();
        public EnvDTE.ItemOperations ItemOperations => throw new NotImplementedException();
        public EnvDTE.UndoContext UndoContext => throw new NotImplementedException();
        public EnvDTE.Macros Macros => throw new NotImplementedException();
        public object ActiveSolutionProjects => throw new NotImplementedException();
        public EnvDTE.DTE MacrosIDE => throw new NotImplementedException();
        public string RegistryRoot => throw new NotImplementedException();
        public EnvDTE.DTE Application => throw new NotImplementedException();
        public EnvDTE.ContextAttributes ContextAttributes => throw new NotImplementedException();
        public EnvDTE.SourceControl SourceControl => throw new NotImplementedException();
        public bool SuppressUI { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public EnvDTE.Debugger Debugger => throw new NotImplementedException();
        public string Edition => throw new NotImplementedException();
    }
}
