/*
 * User control holding one full-size button that opens the Unregistered dialog. Construction
 * resets the defaults and, only when an XML node is given, loads its tag values and then applies
 * each tag that is present. Clicks inside the workbench are ignored.
 */
using System;
using Balloon.NET.Hooks;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.Security;
using PelnoBex.BaseServices.Serialization;
using PelnoBex.BaseServices.ExceptionHandler;
using System.Windows.Forms;
using System.Xml;
using Balloon.NET;
using PelnoBex.BaseServices.RegistryHelper;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.Project;
using App.Resources2;

namespace PelnoBex.BaseServices.UserControls
{
    /// <summary>
    /// Register Button for Register License Key
    /// </summary>
    public class CATRegisterButton : CATBaseUserControl
    {
        /// <summary>
        /// The only child control; it is created in InitializeComponent before any property method
        /// touches its Text.
        /// </summary>
        private System.Windows.Forms.Button b_Register;

        public CATRegisterButton(BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeComponent();
            SetAllControlProperties(null);
        }

        public CATRegisterButton(XmlNode XmlControlNode, BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeComponent();
            SetAllControlProperties(XmlControlNode);
        }

        /// <summary>
        /// Defaults run first so that absent tags fall back to them; tag values must be loaded
        /// before LoadCustomControlProperties reads them.
        /// </summary>
        private void SetAllControlProperties(XmlNode ControlNode)
        {
            LoadDefaultControlProperties();
            if (ControlNode != null)
            {
                LoadControlTagValues(ControlNode);
                LoadCustomControlProperties();
            }
        }

        /// <summary>
        /// Overwrites the designer's "Unregistered" text and 192 by 23 size with empty text and
        /// zero size; Tag is left alone inside the workbench.
        /// </summary>
        private void LoadDefaultControlProperties()
        {
            this.Enabled = true;
            this.Left = 0;
            this.Top = 0;
            this.Name = "";
            this.Width = 0;
            this.Height = 0;
            if (base.InWorkBench == false)
                this.Tag = "";
            this.Visible = true;

            this.b_Register.Text = "";
        }

        /// <summary>
        /// Each tag overrides its default only when present; Tag is applied only outside the
        /// workbench.
        /// </summary>
        private void LoadCustomControlProperties()
        {
            if (ControlTagExists(StringTable.DecodeSegment2246_8()))
                this.b_Register.Text = GetControlTagValueString(StringTable.DecodeSegment2246_8());

            if (ControlTagExists(StringTable.DecodeAt2092Length14()))
                this.Enabled = GetControlTagValueBoolean(StringTable.DecodeAt2092Length14());

            if (ControlTagExists(StringTable.DecodeAt1844Length18()))
                this.Left = GetControlTagValueInt(StringTable.DecodeAt1844Length18());

            if (ControlTagExists(StringTable.DecodeAt61252Length18()))
                this.Top = GetControlTagValueInt(StringTable.DecodeAt61252Length18());

            if (ControlTagExists(StringTable.DecodeAt296Length8()))
                this.Name = GetControlTagValueString(StringTable.DecodeAt296Length8());

            if (ControlTagExists(StringTable.DecodeAt442Length10()))
                this.Width = GetControlTagValueInt(StringTable.DecodeAt442Length10());

            if (ControlTagExists(StringTable.DecodeAt362Length10()))
                this.Height = GetControlTagValueInt(StringTable.DecodeAt362Length10());

            if (ControlTagExists(StringTable.DecodeAt21512Length6()) && (base.InWorkBench == false))
                this.Tag = GetControlTagValueString(StringTable.DecodeAt21512Length6());

            if (ControlTagExists(StringTable.DecodeAt42416Length14()))
                this.Visible = GetControlTagValueBoolean(StringTable.DecodeAt42416Length14());
        }

        /// <summary>
        /// The button is docked to fill, so its size follows the Width and Height the tags give the
        /// control.
        /// </summary>
        private void InitializeComponent()
        {
            this.b_Register = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // b_Register (Register)
            // 
            this.b_Register.Dock = DockStyle.Fill;
            this.b_Register.Location = new System.Drawing.Point(0, 0);
            this.b_Register.Name = "b_Register";
            this.b_Register.Size = new System.Drawing.Size(192, 23);
            this.b_Register.TabIndex = 0;
            this.b_Register.Text = "Unregistered";
            this.b_Register.UseVisualStyleBackColor = true;
            this.b_Register.Click += new System.EventHandler(this.b_Register_Click);
            // 
            // CATRegisterButton
            // 
            this.Controls.Add(this.b_Register);
            this.Name = "cCATRegisterButton";
            this.Size = new System.Drawing.Size(192, 23);
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Outside the workbench, shows the Unregistered form modally and blocks until it closes;
        /// any exception is logged and swallowed.
        /// </summary>
        private void b_Register_Click(object sender, EventArgs e)
        {
            try
            {
                if (base.InWorkBench == false)
                {
                    Unregistered CATRegister = new Unregistered();
                    CATRegister.ShowDialog();
                }
            }
            catch (Exception err)
            {
                ExceptionLogger.PublishCATException(err);
            }
        }
    }
}
