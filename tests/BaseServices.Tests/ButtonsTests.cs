/*
 * Drives the wizard's button controls on a real one-page wizard built by ShowWizard, which is
 * imported statically from ConnectionPagesTests. Click presses the page's single Button. A window
 * that the click opens is answered by a WhenOpen callback registered before the click, because the
 * click does not return until such a window closes. The tests cover the error list, loading stored
 * parameters from a file or from the project list, balloon help, the attribute editor and the
 * licence dialog. Each reads its outcome from the global parameters, a label or the opened form.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using App.Resources2;
using Balloon.NET;
using Microsoft.Win32;
using PelnoBex.BaseServices;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.Security;
using PelnoBex.BaseServices.UserControls;
using PelnoBex.BaseServices.WizardForm;
using Xunit;
using static BaseServices.Tests.ConnectionPagesTests;

namespace BaseServices.Tests
{
    public class ButtonsTests
    {
        private static IEnumerable<Control> Descendants(Control root)
        {
            // Depth-first: each child, then that child's descendants, so controls nested in panels
            // are found too.
            return root.Controls.Cast<Control>().SelectMany(child => new[] { child }.Concat(Descendants(child)));
        }

        /// <summary>
        /// Clicks the button of the page control that the wizard built from its node.
        /// </summary>
        private static void Click(BaseWizard wizard)
        {
            // The page's first control is the one the definition named. Single throws unless it
            // holds exactly one Button.
            PageControl<CATBaseUserControl>(wizard, 0).Controls.OfType<Button>().Single().PerformClick();
        }

        [Fact]
        public void ErrorListShowsTheRecordedErrorsAndNothingWithoutThem()
        {
            ParamCache.InitCache();
            using (BaseWizard wizard = ShowWizard(typeof(CATErrorListButton)))
            {
                // The count of open forms before the click; an unchanged count shows that no
                // window opened while there were no errors.
                int openForms = Application.OpenForms.Count;
                Click(wizard);
                Assert.Equal(openForms, Application.OpenForms.Count);

                // Errors are stored as one string, and each line becomes one row of the list.
                ParamCache.GlobalWizardParams.AddCustomParam(Constants.GenerationErrors, "Customer.vb does not compile\nOrders.aspx was skipped");
                string[] shown = null;
                // Registered before the click. The assertion below needs the rows captured by the
                // time Click returns, which holds because the list blocks the click.
                WhenOpen(form => form.Name == "ErrorList", list =>
                {
                    shown = Descendants(list).OfType<ListBox>().Single().Items.Cast<string>().ToArray();
                    list.Close();
                });
                Click(wizard);
                Assert.Equal(new[] { "Customer.vb does not compile", "Orders.aspx was skipped" }, shown);
            }
        }

        /// <summary>
        /// A parameter file that names the imported entity, and the wizard with the label that shows it.
        /// </summary>
        private static string NewParameterFile(string folder)
        {
            // A separate parameter set written to Orders.psc, holding the entity name and one
            // extra value.
            WizardParams stored = new WizardParams();
            stored.AddCustomParam(Constants.EntityNm, "Customer");
            stored.AddCustomParam("Colour", "Blue");
            string file = Path.Combine(folder, "Orders.psc");
            stored.SerializeParameters(file);
            return file;
        }

        private static Label AddEntityLabel(BaseWizard wizard)
        {
            Label label = new Label();
            // The load handler finds the label by this name. It starts hidden so the project-list
            // test can see loading make it visible.
            label.Name = Constants.CodeGenImportEntityNameLable;
            label.Visible = false;
            wizard.Wizard.WizardPages[0].Controls.Add(label);
            return label;
        }

        [Fact]
        public void LoadParametersMergesThePersonalFileAndShowsTheEntity()
        {
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName;
            string file = NewParameterFile(folder);
            ParamCache.InitCache();
            // Set before loading and still there afterwards, which shows that loading merges into
            // the cache rather than replacing it.
            ParamCache.GlobalWizardParams.AddCustomParam("Namespace", "Orders");
            using (BaseWizard wizard = ShowWizard(typeof(CATLoadParamsButton)))
            {
                Label label = AddEntityLabel(wizard);
                // The file dialog's window: its file name is the combo box that takes typing.
                WhenOpen(form => form.GetType().Name == "DialogForm", dialog =>
                {
                    // Picks the editable combo box of exactly the ComboBox type, skipping
                    // subclasses, as the file name field.
                    Descendants(dialog).OfType<ComboBox>().First(box => box.GetType() == typeof(ComboBox) && box.DropDownStyle == ComboBoxStyle.DropDown).Text = file;
                    // The ampersand is stripped because it marks the mnemonic in the caption.
                    Descendants(dialog).OfType<Button>().First(button => button.Text.Replace("&", "") == "Open").PerformClick();
                });
                Click(wizard);

                Assert.Equal("Blue", ParamCache.GlobalWizardParams.FindCustomParam("Colour"));
                Assert.Equal("Orders", ParamCache.GlobalWizardParams.FindCustomParam("Namespace"));
                // The entity name from the file is shown after a fixed prefix, followed by a
                // suffix taken from the string table.
                Assert.Equal("Import Entity: Customer" + StringTable.DecodeAt246Length2(), label.Text);
            }
        }

        [Fact]
        public void LoadParametersOpensTheProjectListInProfessionalMode()
        {
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName;
            NewParameterFile(folder);
            // These two values switch the button to the project list: AuthRequired is on, and
            // CommonRootPath points at the folder holding Orders.psc.
            using (RegistryKey common = Registry.LocalMachine.CreateSubKey(@"SOFTWARE\PelnoBex\Common"))
            {
                common.SetValue("AuthRequired", "True");
                common.SetValue("CommonRootPath", folder);
            }
            ParamCache.InitCache();
            try
            {
                using (BaseWizard wizard = ShowWizard(typeof(CATLoadParamsButton)))
                {
                    Label label = AddEntityLabel(wizard);
                    WhenOpen(form => form.GetType().Name == "frmProjectList", list =>
                    {
                        ListBox projects = Descendants(list).OfType<ListBox>().Single();
                        // The list shows the stored file by name without its extension, so
                        // Orders.psc appears as Orders.
                        Assert.Equal(new[] { "Orders" }, projects.Items.Cast<string>());
                        projects.SelectedIndex = 0;
                        ((Button)list.AcceptButton).PerformClick();
                    });
                    Click(wizard);

                    Assert.Equal("Blue", ParamCache.GlobalWizardParams.FindCustomParam("Colour"));
                    Assert.True(label.Visible);
                }
            }
            finally
            {
                // Deleted in finally so later tests run in the default mode.
                Registry.LocalMachine.DeleteSubKeyTree(@"SOFTWARE\PelnoBex\Common");
            }
        }

        [Fact]
        public void HelpWithNoHelpFileShowsTheBalloonOfItsTags()
        {
            ParamCache.InitCache();
            // The settings become child tags of the control, giving the caption, content and link
            // that the balloon uses when there is no help file.
            using (BaseWizard wizard = ShowWizard(typeof(CATBalloonHelpButton), "<HelpCaption>Orders</HelpCaption><HelpContent>Pick the tables.</HelpContent><HelpLink>orders.htm</HelpLink>"))
            {
                Click(wizard);

                // The balloon does not block the click, so it is found and closed only after Click
                // returns.
                BalloonHelp balloon = Application.OpenForms.OfType<BalloonHelp>().Single();
                Assert.Equal("Orders", balloon.Caption);
                Assert.Equal("Pick the tables.", balloon.Content);
                balloon.Close();
            }
        }

        [Fact]
        public void AttributesOpensTheEditorOnTheStoredTree()
        {
            ParamCache.InitCache();
            TreeView attributes = new TreeView();
            attributes.Nodes.Add("Customer").Nodes.Add("Description");
            // The node collection itself is stored as the parameter, and the editor shows those
            // nodes.
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.SiftXmlParamName(), attributes.Nodes);
            using (BaseWizard wizard = ShowWizard(typeof(CATAttributesButton)))
            {
                string shown = null;
                WhenOpen(form => form.Name == "AttributeEditor", editor =>
                {
                    TreeNode customer = Descendants(editor).OfType<TreeView>().Single().Nodes[0];
                    shown = customer.Text + "/" + customer.Nodes[0].Text;
                    editor.Close();
                });
                Click(wizard);

                Assert.Equal("Customer/Description", shown);
            }
        }

        [Fact]
        public void RegisterOpensTheLicenceDialogWhichRefusesAKey()
        {
            ParamCache.InitCache();
            using (BaseWizard wizard = ShowWizard(typeof(CATRegisterButton)))
            {
                string answer = null;
                WhenOpen(form => form is Unregistered, dialog =>
                {
                    // The key box and answer label sit directly on the dialog and are found by
                    // name.
                    dialog.Controls["txtLicenceKey"].Text = "ABCD-1234-EFGH";
                    ((Button)dialog.AcceptButton).PerformClick();
                    answer = dialog.Controls["lblAnswer"].Text;
                    dialog.Close();
                });
                Click(wizard);

                // A made-up key is refused, and the refusal text appears in the answer label.
                Assert.Equal("The licence key was refused.", answer);
            }
        }
    }
}
