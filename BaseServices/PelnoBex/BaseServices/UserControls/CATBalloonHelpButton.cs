/*
 * User control wrapping a single flat help button whose text, layout and help texts come from an
 * XML control node. Construction runs InitializeComponent and resets the defaults. Only when a
 * node is given does it then load the node's tag values and apply each tag that is present. A
 * click outside the workbench opens a help file topic when HelpLink is set and the help file named
 * in the registry exists; otherwise it shows a balloon with Caption and Content.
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
    public class CATBalloonHelpButton : CATBaseUserControl
    {
        #region Properties

        public string Caption
        {
            get { return _Caption; }
            set { _Caption = value; }
        }

        public string Content
        {
            get { return _Content; }
            set { _Content = value; }
        }

        public string HelpLink
        {
            get { return _HelpLink; }
            set { _HelpLink = value; }
        }

        #endregion

        private System.Windows.Forms.Button btn_Help;
        private string _Caption = "";
        private string _Content = "";
        private string _HelpLink = "";

        public CATBalloonHelpButton(BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeComponent();
            SetAllControlProperties(null);
        }

        public CATBalloonHelpButton(XmlNode XmlControlNode, BaseWizard objRootForm)
            : base(objRootForm)
        {
            InitializeComponent();
            SetAllControlProperties(XmlControlNode);
        }

        /// <summary>
        /// Defaults run first so that tags missing from the node leave known values.
        /// LoadControlTagValues must come before LoadCustomControlProperties, whose lookups read
        /// the loaded tags.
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
        /// Clears the designer's name and size, so a button built without a node is zero by zero
        /// until tags or the host give it a size. Tag is left alone inside the workbench.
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

            this.btn_Help.Text = "";
        }

        /// <summary>
        /// Each tag is applied only when present, and Tag only outside the workbench, to match the
        /// default reset. The help tags fill Caption, Content and HelpLink, which the click handler
        /// reads.
        /// </summary>
        private void LoadCustomControlProperties()
        {
            if (ControlTagExists(StringTable.DecodeSegment2246_8()))
                this.btn_Help.Text = GetControlTagValueString(StringTable.DecodeSegment2246_8());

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

            if (ControlTagExists(CustomChildTagTypes.HELPCAPTION))
                this.Caption = GetControlTagValueString(CustomChildTagTypes.HELPCAPTION);

            if (ControlTagExists(CustomChildTagTypes.HELPCONTENT))
                this.Content = GetControlTagValueString(CustomChildTagTypes.HELPCONTENT);

            if (ControlTagExists(CustomChildTagTypes.HELPLINK))
                this.HelpLink = GetControlTagValueString(CustomChildTagTypes.HELPLINK);
        }

        /// <summary>
        /// The button is flat, with border and hover colours set to the control colour. It is not
        /// docked, so it stays 29 by 23 at the origin whatever size the tags give the control.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CATBalloonHelpButton));
            this.btn_Help = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // btn_Help (Text)
            // 
            this.btn_Help.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control;
            this.btn_Help.FlatAppearance.BorderSize = 0;
            this.btn_Help.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control;
            this.btn_Help.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control;
            this.btn_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btn_Help.Image = ((System.Drawing.Image)(resources.GetObject("btn_Help.Image")));
            this.btn_Help.Location = new System.Drawing.Point(0, 0);
            this.btn_Help.Name = "btn_Help";
            this.btn_Help.Size = new System.Drawing.Size(29, 23);
            this.btn_Help.TabIndex = 0;
            this.btn_Help.UseVisualStyleBackColor = true;
            this.btn_Help.Click += new System.EventHandler(this.btn_Help_Click);
            // 
            // CATBalloonHelpButton
            // 
            this.Controls.Add(this.btn_Help);
            this.Name = "cCATBalloonHelpButton";
            this.Size = new System.Drawing.Size(31, 23);
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Nothing happens inside the workbench. Any exception, including one from the registry
        /// read, is logged and swallowed, so a failure before ShowBalloon shows no help at all.
        /// </summary>
        private void btn_Help_Click(object sender, EventArgs e)
        {
            try
            {
                if (base.InWorkBench == false)
                {
                    if (HelpLink.Length > 0)
                    {
                        // The help file path comes from a machine-wide registry value; an empty
                        // path or a missing file falls through to the balloon instead of failing.
                        String userGuideFullPath = RegistryAccessor.GetLocalMachineStringValue(StringTable.DecodeSegment92002_24());
                        if (userGuideFullPath.Length > 0 && System.IO.File.Exists(userGuideFullPath))
                        {
                            Help.ShowHelp(this, userGuideFullPath, HelpNavigator.Topic, HelpLink);
                            return;
                        }
                    }

                    //Load BalloonHelp caption and Content
                    BalloonHelp CATBalloon = new BalloonHelp();
                    // The balloon uses the question icon and has its timeout enabled; empty
                    // Caption and Content still produce a balloon.
                    CATBalloon.Icon = System.Drawing.SystemIcons.Question;
                    CATBalloon.EnableTimeout = true;

                    CATBalloon.Caption = Caption;
                    CATBalloon.Content = Content;

                    CATBalloon.ShowBalloon(this);
                }
            }
            catch (Exception err)
            {
                ExceptionLogger.PublishCATException(err);
            }
        }
    }
}
