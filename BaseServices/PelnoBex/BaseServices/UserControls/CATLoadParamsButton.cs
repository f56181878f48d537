/*
 * User control holding one full-size button that loads saved wizard parameters. Construction and
 * tag loading follow the same order as the other wizard buttons: build the button, reset the
 * defaults, then apply any tags from an XML node. A click outside the workbench chooses one of two
 * paths from two machine-wide registry values. One is a file dialog that loads a .psc parameter
 * file into the global wizard parameters; the other is the project list dialog. Afterwards, if an
 * entity name parameter is set, a label on the host form shows it.
 */
using System;
using System.Windows.Forms;
using PelnoBex.BaseServices.Project;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.ExceptionHandler;
using System.Xml;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.RegistryHelper;
using App.Resources2;

namespace PelnoBex.BaseServices.UserControls
{
    public class CATLoadParamsButton : CATBaseUserControl
    {
        #region Private members

        private System.Windows.Forms.Button b_Load_Params;

        #endregion

        #region Constructors

        /// <summary>
        /// Without a node the button has no text and zero size, since the defaults overwrite the
        /// designer values.
        /// </summary>
        public CATLoadParamsButton(BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeDefaultComponent();

            //Set Default Control Properties
            LoadDefaultControlProperties();
        }

        public CATLoadParamsButton(XmlNode XmlControlNode, BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeDefaultComponent();

            //Initializa the control
            LoadDefaultControlProperties();

            //Load custom control properties
            LoadCustomControlProperties(XmlControlNode);
        }

        #endregion

        #region ControlLibray Methods

        /// <summary>
        /// Initialize default control properties
        /// </summary>
        private void LoadDefaultControlProperties()
        {
            // Overwrites the designer's text, name and 192 by 23 size; Tag is reset only outside
            // the workbench.
            this.Enabled = true;
            this.Left = 0;
            this.Top = 0;
            this.Name = "";
            this.Width = 0;
            this.Height = 0;
            if (base.InWorkBench == false)
                this.Tag = "";
            this.Visible = true;

            this.b_Load_Params.Text = "";
        }

        /// <summary>
        /// Subroutine to initialize the condition control
        /// </summary>
        private void InitializeDefaultComponent()
        {
            // The button is docked to fill, so it follows the Width and Height the tags give the
            // control.
            this.b_Load_Params = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // b_Load_Params
            // 
            this.b_Load_Params.Dock = System.Windows.Forms.DockStyle.Fill;
            this.b_Load_Params.Location = new System.Drawing.Point(0, 0);
            this.b_Load_Params.Name = "b_Load_Params";
            this.b_Load_Params.Size = new System.Drawing.Size(192, 23);
            this.b_Load_Params.TabIndex = 0;
            this.b_Load_Params.Text = "Load_Params";
            this.b_Load_Params.UseVisualStyleBackColor = true;
            this.b_Load_Params.Click += new System.EventHandler(this.b_Load_Click);
            // 
            // CATLoadParamsButton
            // 
            this.Controls.Add(this.b_Load_Params);
            this.Name = "cCATLoadParamsButton";
            this.Size = new System.Drawing.Size(192, 23);
            this.ResumeLayout(false);
        }

        #endregion

        #region Main Functions

        /// <summary>
        /// A null node is ignored. Tags are loaded before the lookups that read them, and each tag
        /// present overrides its default; Tag is applied only outside the workbench.
        /// </summary>
        private void LoadCustomControlProperties(XmlNode ControlNode)
        {
            if (ControlNode != null)
            {
                LoadControlTagValues(ControlNode);

                if (ControlTagExists(StringTable.DecodeSegment2246_8()))
                    this.b_Load_Params.Text = GetControlTagValueString(StringTable.DecodeSegment2246_8());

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

        private void b_Load_Click(object sender, EventArgs e)
        {
            try
            {
                if (base.InWorkBench == false)
                {
                    // Both reads supply a default, so a missing value gives the string-table
                    // default for the first read and an empty path for the second.
                    String authRequired = RegistryAccessor.GetLocalMachineStringValueWithDefault(Constants.HKLMRegKey_Common_Root_Path_PelnoBexAuthRequired, StringTable.DecodeAt24Length2());
                    // The mode test below uses these two values. An empty common root path alone
                    // is enough to choose the file dialog, whatever the first value is; any other
                    // combination opens the project list.
                    String commonRootPath = RegistryAccessor.GetLocalMachineStringValueWithDefault(Constants.HKLMRegKey_Common_Root_Path_PelnoBexCommonRootPath, "");

                    //Check the PelnoBex Mode -> Personal/Professional
                    if (authRequired == StringTable.DecodeAt214Length2() || commonRootPath == "")
                    {
                        //Personal Mode
                        OpenFileDialog OpenLoadedParamsFile = new OpenFileDialog();
                        // There is one filter, for .psc files; FilterIndex is one-based, so 1
                        // selects it.
                        OpenLoadedParamsFile.Filter = "CAT Base Filter (*.psc)|*.psc";
                        OpenLoadedParamsFile.FilterIndex = 1;
                        // The dialog result is not examined. A cancel is detected below by
                        // FileName still being empty, which is its default.
                        OpenLoadedParamsFile.ShowDialog();
                    
                        string CurrentParamFileName = OpenLoadedParamsFile.FileName;
                        OpenLoadedParamsFile.Dispose();

                        if (CurrentParamFileName == "")
                        {
                            // Returning here also skips the label update below.
                            return;
                        }
                        
                        // Loads the chosen file into the global parameters through the merging
                        // deserializer; the entity name check below reads the result.
                        ParamCache.GlobalWizardParams.DeserializeParametersWithMerge(CurrentParamFileName);
                    }
                    else
                    {
                        // The project list dialog runs modally and is disposed afterwards. No
                        // result is checked, so the label update runs whether or not anything was
                        // loaded.
                        frmProjectList frmListProject = new frmProjectList();
                        frmListProject.ShowDialog();
                        frmListProject.Dispose();
                    }

                    // An empty entity name leaves the label as it was; this code never hides it.
                    if (ParamCache.GlobalWizardParams.FindCustomParam(Constants.EntityNm) != "")
                    {
                        //display import entity name       
                        if (AttributeEditorHost.ControlExists(Constants.CodeGenImportEntityNameLable))
                        {
                            // The label is looked up only after its existence is checked, so a
                            // form without it is skipped. A control of another type with that name
                            // makes the cast throw, and the catch below logs it.
                            Label label = (Label)AttributeEditorHost.FindControlByName(Constants.CodeGenImportEntityNameLable);

                            label.Text = "Import Entity: " + ParamCache.GlobalWizardParams.FindCustomParam(Constants.EntityNm) + StringTable.DecodeAt246Length2();
                            label.Visible = true;
                        }
                    }
                }
            }
            catch (Exception err)
            {
                // Any failure, including dialog or deserialization errors, is logged and
                // swallowed.
                ExceptionLogger.PublishCATException(err);
            }
        }
        #endregion

    }
}
