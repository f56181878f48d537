/*
 * User control holding one full-size button that opens the generation error list. The constructors
 * build the button, reset it to defaults and, when an XML node is given, apply each tag found in
 * it. A click outside the workbench calls ShowErrorList on AttributeEditorHost only when the
 * GenerationErrors custom parameter exists in the global wizard parameters.
 */
using System;
using System.Windows.Forms;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.ExceptionHandler;
using System.Xml;
using PelnoBex.BaseServices.Parameters;
using App.Resources2;

namespace PelnoBex.BaseServices.UserControls
{
    public class CATErrorListButton : CATBaseUserControl
    {

        #region Private members

        /// <summary>
        /// The only child control; it is created in InitializeDefaultComponent, which every
        /// constructor calls before anything touches its Text.
        /// </summary>
        private System.Windows.Forms.Button b_Error_List;

        #endregion

        #region Constructors
        /// <summary>
        /// Without a node the control keeps the defaults, which means no text and zero size.
        /// </summary>
        public CATErrorListButton(BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeDefaultComponent();

            //Set Default Control Properties
            LoadDefaultControlProperties();
        }

        public CATErrorListButton(XmlNode XmlControlNode, BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeDefaultComponent();

            // Defaults must run before the node's tags so that any absent tag falls back to them.
            LoadDefaultControlProperties();
            LoadCustomControlProperties(XmlControlNode);
        }

        #endregion

        #region ControlLibray Methods

        /// <summary>
        /// Initialize default control properties
        /// </summary>
        private void LoadDefaultControlProperties()
        {
            // These values overwrite the text, name and 192 by 23 size set in
            // InitializeDefaultComponent; Tag is reset only outside the workbench.
            this.Enabled = true;
            this.Left = 0;
            this.Top = 0;
            this.Name = "";
            this.Width = 0;
            this.Height = 0;
            if (base.InWorkBench == false)
                this.Tag = "";
            this.Visible = true;

            this.b_Error_List.Text = "";
        }

        /// <summary>
        /// Subroutine to initialize the condition control
        /// </summary>
        private void InitializeDefaultComponent()
        {
            // The button is docked to fill, so it follows whatever Width and Height the tags give
            // the control; the size and location set here only last until then.
            this.b_Error_List = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // b_Error_List
            // 
            this.b_Error_List.Dock = System.Windows.Forms.DockStyle.Fill;
            this.b_Error_List.Location = new System.Drawing.Point(0, 0);
            this.b_Error_List.Name = "b_Error_List";
            this.b_Error_List.Size = new System.Drawing.Size(192, 23);
            this.b_Error_List.TabIndex = 0;
            this.b_Error_List.Text = "Error_List";
            this.b_Error_List.UseVisualStyleBackColor = true;
            this.b_Error_List.Click += new System.EventHandler(this.b_Error_List_Click);
            // 
            // CATErrorListButton
            // 
            this.Controls.Add(this.b_Error_List);
            this.Name = "cCATErrorListButton";
            this.Size = new System.Drawing.Size(192, 23);
            this.ResumeLayout(false);

        }
        #endregion

        #region Main Functions
        /// <summary>
        /// A null node is ignored. Tag values are loaded first, since ControlTagExists and the
        /// typed getters read them. Each tag found overrides its default, and Tag is applied only
        /// outside the workbench.
        /// </summary>
        private void LoadCustomControlProperties(XmlNode ControlNode)
        {
            if (ControlNode != null)
            {
                LoadControlTagValues(ControlNode);

                if (ControlTagExists(StringTable.DecodeSegment2246_8()))
                    this.b_Error_List.Text = GetControlTagValueString(StringTable.DecodeSegment2246_8());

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
        }
        #endregion

        #region Event

        /// <summary>
        /// Does nothing inside the workbench or when no generation errors have been recorded; any
        /// exception is logged and swallowed.
        /// </summary>
        private void b_Error_List_Click(object sender, EventArgs e)
        {
            try
            {
                if (base.InWorkBench == false)
                {
                    // Only the presence of the parameter is checked, not its content.
                    if (ParamCache.GlobalWizardParams.CustomParamExists(Constants.GenerationErrors))
                        AttributeEditorHost.ShowErrorList();
                }
            }
            catch (Exception err)
            {
                ExceptionLogger.PublishCATException(err);
            }
        }

        #endregion

    }
}
