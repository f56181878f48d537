// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;

namespace VisualStudio
{
    /// <summary>
    /// The language side of a project (what Project.Object returns): its references.
    /// </summary>
    public class VsLangProject : VSLangProj.VSProject
    {
        private readonly VsProject project;

        internal VsLangProject(VsProject project)
        {
            this.project = project;
            ReferenceList = new VsReferences(this, project);
        }

        internal VsReferences ReferenceList { get; }

        public VSLangProj.References References => ReferenceList;
        public EnvDTE.Project Project => project;
        public EnvDTE.DTE DTE => project.DTE;

        /// <summary>
        /// This member and all below it throw NotImplementedException, where a Visual Studio
        /// project's language object carries out the call or returns its value.
        /// </summary>
        public EnvDTE.ProjectItem CreateWebReferencesFolder() => throw new NotImplementedException();
        public EnvDTE.ProjectItem AddWebReference(string bstrUrl) => throw new NotImplementedException();
        public void Refresh() => throw new NotImplementedException();
        public void CopyProject(string bstrDestFolder, string bstrDestUNCPath, VSLangProj.prjCopyProjectOption copyProjectOption, string bstrUsername, string bstrPassword) => throw new NotImplementedException();
        public void Exec(VSLangProj.prjExecCommand command, int bSuppressUI, object varIn, out object pVarOut) => throw new NotImplementedException();
        public void GenerateKeyPairFiles(string strPublicPrivateFile, string strPublicOnlyFile) => throw new NotImplementedException();
        public string GetUniqueFilename(object pDispatch, string bstrRoot, string bstrDesiredExt) => throw new NotImplementedException();
        public VSLangProj.BuildManager BuildManager => throw new NotImplementedException();
        public EnvDTE.ProjectItem WebReferencesFolder => throw new NotImplementedException();
        public string TemplatePath => throw new NotImplementedException();
        public bool WorkOffline { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public VSLangProj.Imports Imports => throw new NotImplementedException();
        public VSLangProj.VSProjectEvents Events => throw new NotImplementedException();
    }
}
