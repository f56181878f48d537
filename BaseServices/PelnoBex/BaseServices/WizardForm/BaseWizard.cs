using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using System.Xml;
using Crownwood.Magic.Controls;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.UserControls;

namespace PelnoBex.BaseServices.WizardForm
{
    /// <summary>
    /// The wizard's window. Each Page element of the definition becomes a page, and each Control
    /// element in it a page control, made by the control type's (XmlNode, BaseWizard) constructor;
    /// the element's other attributes set the control's properties of their names (Dock, Location,
    /// Size...).
    /// Next stays on the page while a control of it refuses; Finish saves every control's
    /// parameters and closes with OK; Cancel closes with Cancel.
    /// </summary>
    public class BaseWizard : Form
    {
        public WizardControl Wizard;

        private readonly List<CATBaseUserControl> pageControls = new List<CATBaseUserControl>();

        /// <summary>
        /// An error that reaches the window's message loop is logged, as the pages log theirs, and
        /// the wizard goes on.
        /// </summary>
        static BaseWizard()
        {
            Application.ThreadException += delegate (object sender, ThreadExceptionEventArgs e) { ExceptionLogger.PublishCATException(e.Exception); };
        }

        public BaseWizard(XmlDocument definition)
        {
            Text = definition.DocumentElement.GetAttribute("Title");
            ClientSize = new Size(640, 480);
            StartPosition = FormStartPosition.CenterScreen;
            Wizard = new WizardControl();
            Wizard.Dock = DockStyle.Fill;
            Controls.Add(Wizard);

            foreach (XmlElement pageNode in definition.DocumentElement.SelectNodes("Page"))
            {
                WizardPage page = new WizardPage();
                page.Title = pageNode.GetAttribute("Title");
                foreach (XmlElement controlNode in pageNode.SelectNodes("Control"))
                {
                    Type controlType = Type.GetType(controlNode.GetAttribute("Type"), true);
                    CATBaseUserControl control = (CATBaseUserControl)Activator.CreateInstance(controlType, new object[] { controlNode, this });
                    foreach (XmlAttribute attribute in controlNode.Attributes)
                    {
                        if (attribute.Name != "Type")
                        {
                            PropertyDescriptor property = TypeDescriptor.GetProperties(control)[attribute.Name];
                            property.SetValue(control, property.Converter.ConvertFromInvariantString(attribute.Value));
                        }
                    }
                    page.Controls.Add(control);
                    pageControls.Add(control);
                }
                Wizard.WizardPages.Add(page);
            }
            Wizard.SelectedIndex = 0;

            Wizard.NextClick += new CancelEventHandler(Wizard_NextClick);
            Wizard.FinishClick += new EventHandler(Wizard_FinishClick);
            Wizard.CancelClick += new EventHandler(Wizard_CancelClick);
        }

        private void Wizard_NextClick(object sender, CancelEventArgs e)
        {
            foreach (Control control in Wizard.WizardPages[Wizard.SelectedIndex].Controls)
            {
                CATBaseUserControl pageControl = control as CATBaseUserControl;
                if (pageControl != null && !pageControl.OnNextClick())
                {
                    e.Cancel = true;
                    return;
                }
            }
        }

        private void Wizard_FinishClick(object sender, EventArgs e)
        {
            foreach (CATBaseUserControl control in pageControls)
            {
                control.SaveParameters();
            }
            DialogResult = DialogResult.OK;
        }

        private void Wizard_CancelClick(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
        }
    }
}
