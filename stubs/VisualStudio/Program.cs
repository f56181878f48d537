// Part of the plain stand-in for Visual Studio (a host we lack): the example that does Visual
// Studio's part in starting the wizard, as it does for a new project from a .vsz file.
using System;
using System.IO;
using EnvDTE;
using PelnoBex.SchemaHandler.SchemaHandlerADO;

namespace VisualStudio
{
    /// <summary>
    /// Usage: VisualStudio.exe folder [Name=Value ...]. Creates the stand-in DTE with an empty
    /// solution in the folder, calls the wizard with a new-project context and the custom
    /// parameters, and prints the wizard's result.
    /// </summary>
    public static class Program
    {
        [STAThread]
        public static int Main(string[] args)
        {
            if (args.Length == 0)
            {
                Console.Error.WriteLine("Usage: VisualStudio.exe folder [Name=Value ...]");
                return 2;
            }
            VsDte dte = new VsDte(args[0]);
            string folder = Path.GetDirectoryName(dte.Solution.FullName);
            string name = Path.GetFileNameWithoutExtension(dte.Solution.FullName);
            object[] contextParams = { EnvDTE.Constants.vsWizardNewProject, name, folder, AppDomain.CurrentDomain.BaseDirectory, true, name, false };
            object[] customParams = new object[args.Length - 1];
            Array.Copy(args, 1, customParams, 0, customParams.Length);
            wizardResult result = wizardResult.wizardResultFailure;

            IDTWizard wizard = new SchemaWizard();
            wizard.Execute(dte, IntPtr.Zero, ref contextParams, ref customParams, ref result);

            Console.WriteLine(result);
            return result == wizardResult.wizardResultFailure ? 1 : 0;
        }
    }
}
