using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using EnvDTE;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.SchemaHandler.SchemaHandlerADO;
using VisualStudio;
using Tests;
using Xunit;

namespace App.Tests
{
    public class SchemaWizardTests
    {
        /// <summary>
        /// Runs the wizard as Visual Studio does for a new project, pressing the named button once
        /// the wizard's window is open.
        /// </summary>
        private static wizardResult Execute(VsDte dte, string button, params object[] customParams)
        {
            object[] contextParams = { EnvDTE.Constants.vsWizardNewProject, "Orders", "/tmp/Orders", "/opt", true, "Orders", false };
            wizardResult result = wizardResult.wizardResultFailure;
            Timer timer = new Timer();
            timer.Interval = 100;
            timer.Tick += delegate
            {
                BaseWizard wizard = Application.OpenForms.OfType<BaseWizard>().FirstOrDefault();
                if (wizard != null)
                {
                    timer.Stop();
                    WizardButtons.FindButton(wizard, button).PerformClick();
                }
            };
            timer.Start();
            new SchemaWizard().Execute(dte, IntPtr.Zero, ref contextParams, ref customParams, ref result);
            timer.Dispose();
            return result;
        }

        [Fact]
        public void FinishEndsWithSuccessAndKeepsTheContext()
        {
            VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));

            wizardResult result = Execute(dte, "Finish", "NameSpace=Orders.Web", "Author = Ann");

            Assert.Equal(wizardResult.wizardResultSuccess, result);
            WizardParams wizardParams = ParamCache.GlobalWizardParams;
            Assert.Same(dte, wizardParams.ApplicationObject);
            Assert.Equal("/tmp/Orders", wizardParams.FindCustomParam("LocalDirectory"));
            Assert.Equal("Orders", wizardParams.FindCustomParam("SolutionName"));
            Assert.Equal("Orders.Web", wizardParams.FindCustomParam("Namespace"));
            Assert.Equal("Ann", wizardParams.FindCustomParam("Author"));
        }

        [Fact]
        public void CancelEndsWithCancel()
        {
            VsDte dte = new VsDte(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));

            Assert.Equal(wizardResult.wizardResultCancel, Execute(dte, "Cancel"));
        }
    }
}
