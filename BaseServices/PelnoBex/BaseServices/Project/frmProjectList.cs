/*
 * Lists the .psc parameter files found directly in the directory named by a machine-wide registry
 * value, each shown by its file name without extension. Clicking Load merges the selected file
 * into the shared wizard parameters and closes the dialog with OK.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.RegistryHelper;

namespace PelnoBex.BaseServices.Project
{
    /// <summary>
    /// Lists the projects kept under the common root path, each a parameter file (.psc) there, and
    /// merges the chosen project's parameters into the wizard's.
    /// </summary>
    public class frmProjectList : Form
    {
        private readonly ListBox lstProjects = new ListBox();
        /// <summary>
        /// When the registry value is missing this is "", Directory.Exists fails and the list stays
        /// empty.
        /// </summary>
        private readonly string rootPath = RegistryAccessor.GetLocalMachineStringValue(Constants.HKLMRegKey_Common_Root_Path_PelnoBexCommonRootPath);

        public frmProjectList()
        {
            Text = "Projects";
            ClientSize = new Size(360, 300);
            StartPosition = FormStartPosition.CenterParent;
            lstProjects.Name = "lstProjects";
            lstProjects.Dock = DockStyle.Fill;
            if (Directory.Exists(rootPath))
            {
                foreach (string file in Directory.GetFiles(rootPath, "*.psc"))
                {
                    lstProjects.Items.Add(Path.GetFileNameWithoutExtension(file));
                }
            }
            Button load = new Button();
            load.Text = "Load";
            load.Dock = DockStyle.Bottom;
            load.Click += new EventHandler(Load_Click);
            // Adding the list first lets the button dock to the bottom edge before Fill takes the
            // remaining space.
            Controls.Add(lstProjects);
            Controls.Add(load);
            AcceptButton = load;
        }

        private void Load_Click(object sender, EventArgs e)
        {
            // With nothing selected the click does nothing and the form stays open.
            if (lstProjects.SelectedItem != null)
            {
                // The list shows names without extension, so ".psc" is appended to rebuild the
                // file's path.
                ParamCache.GlobalWizardParams.DeserializeParametersWithMerge(Path.Combine(rootPath, lstProjects.SelectedItem + ".psc"));
                DialogResult = DialogResult.OK;
            }
        }
    }
}
