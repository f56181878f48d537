using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using PelnoBex.BaseServices.Parameters;

namespace PelnoBex.BaseServices.WizardForm
{
    /// <summary>
    /// The dialogs that the wizard's buttons open, and the search for a control of the open
    /// wizard by its name.
    /// </summary>
    public static class AttributeEditorHost
    {
        /// <summary>
        /// Opens the attribute editor on the attribute tree.
        /// </summary>
        public static void ShowAttributeEditor(TreeNodeCollection attributes)
        {
            TreeView tree = new TreeView();
            foreach (TreeNode node in attributes)
            {
                tree.Nodes.Add((TreeNode)node.Clone());
            }
            tree.ExpandAll();
            ShowDialog("AttributeEditor", "Attributes", tree);
        }

        /// <summary>
        /// Opens the list of the generation errors, one a line of the GenerationErrors parameter.
        /// </summary>
        public static void ShowErrorList()
        {
            ListBox errors = new ListBox();
            errors.Items.AddRange(ParamCache.GlobalWizardParams.FindCustomParam(Constants.GenerationErrors)
                .Split(new[] { "\r\n", "\n" }, StringSplitOptions.RemoveEmptyEntries));
            ShowDialog("ErrorList", "Generation errors", errors);
        }

        public static bool ControlExists(string name)
        {
            return FindControlByName(name) != null;
        }

        /// <summary>
        /// The control of that name in the open wizard, or null.
        /// </summary>
        public static Control FindControlByName(string name)
        {
            BaseWizard wizard = Application.OpenForms.OfType<BaseWizard>().LastOrDefault();
            return wizard == null ? null : wizard.Controls.Find(name, true).FirstOrDefault();
        }

        private static void ShowDialog(string name, string title, Control content)
        {
            using (Form dialog = new Form())
            {
                dialog.Name = name;
                dialog.Text = title;
                dialog.ClientSize = new Size(420, 320);
                dialog.StartPosition = FormStartPosition.CenterParent;
                content.Dock = DockStyle.Fill;
                Button close = new Button();
                close.Text = "Close";
                close.Dock = DockStyle.Bottom;
                close.DialogResult = DialogResult.Cancel;
                dialog.Controls.Add(content);
                dialog.Controls.Add(close);
                dialog.CancelButton = close;
                dialog.ShowDialog();
            }
        }
    }
}
