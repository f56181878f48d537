/*
 * Hosts a single button that fills the control and, when clicked outside the workbench, opens an
 * attribute editor on a tree node collection held in the global wizard parameters. Both
 * constructors build the child button first and then call SetAllControlProperties, which resets
 * every property to a default and, only when an XML node is given, loads that node's tags and
 * applies each one that is present. The control's Tag is never changed while InWorkBench is true.
 */
using System;
using System.Windows.Forms;
using System.Xml;
using MagicLibrary;
using App.Resources2;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.ExceptionHandler;


namespace PelnoBex.BaseServices.UserControls
{
	/// <summary>
	/// Components necessary for the Attributes button control
	/// </summary>
	/// 
	public class CATAttributesButton : PelnoBex.BaseServices.UserControls.CATBaseUserControl
	{
		/// <summary>
		/// The only child control; it is docked to fill, so it resizes with this control.
		/// </summary>
		private System.Windows.Forms.Button cmdAttrButton;

		public CATAttributesButton(BaseWizard objRootForm) : base(objRootForm)
		{
			InitializeComponents();
			// With null, the control keeps its defaults: zero position and size, an empty name and
			// blank button text.
			SetAllControlProperties(null);
			return;

		}

		public CATAttributesButton(XmlNode XmlControlNode, BaseWizard objRootForm) : base(objRootForm)
		{
			InitializeComponents();
			SetAllControlProperties(XmlControlNode);
			return;

		}

		private void SetAllControlProperties(XmlNode XmlAttributesButtonNode)
		{
			// This method sets all the control properties to their default values,
			//    and if a configuration file node is passed, it sets the control
			//    properties for values in the XML file
			SetDefaultControlProperties();
			// If a configuration node is passed, set the value of child control(s) from it
			if(XmlAttributesButtonNode != null)
			{
				// The tag values must be loaded before the next call, because ControlTagExists and
				// the GetControlTagValue methods read them.
				LoadControlTagValues(XmlAttributesButtonNode);
				SetCurrentControlPropertyValuesFromXML();
			}
			return;

		}

		private void SetDefaultControlProperties()
		{
			this.Enabled = true;
			// These defaults override the 192 by 23 size and the button text set in
			// InitializeComponents, so an XML node must supply a size and text for the button to
			// show.
			this.Left = 0;
			this.Top = 0;
			this.Name = "";
			this.Width = 0;
			this.Height = 0;
			// In the workbench the existing Tag is kept rather than cleared.
			if(!InWorkBench)
			{
				this.Tag = "";
			}
			this.Visible = true;
			//  Set the default value of the child control(s)
			cmdAttrButton.Text = "";
			return;

		}

		/// <summary>
		/// Each property changes only if its tag exists, so any missing tag leaves the default from
		/// SetDefaultControlProperties in place.
		/// </summary>
		private void SetCurrentControlPropertyValuesFromXML()
		{
			//  Set the value of the child control(s)
			if(ControlTagExists(StringTable.DecodeSegment2246_8()))
			{
				cmdAttrButton.Text = GetControlTagValueString(StringTable.DecodeSegment2246_8());
			}
			if(ControlTagExists(StringTable.DecodeAt2092Length14()))
			{
				this.Enabled = GetControlTagValueBoolean(StringTable.DecodeAt2092Length14());
			}
			if(ControlTagExists(StringTable.DecodeAt1844Length18()))
			{
				this.Left = GetControlTagValueInt(StringTable.DecodeAt1844Length18());
			}
			if(ControlTagExists(StringTable.DecodeAt61252Length18()))
			{
				this.Top = GetControlTagValueInt(StringTable.DecodeAt61252Length18());
			}
			if(ControlTagExists(StringTable.DecodeAt296Length8()))
			{
				this.Name = GetControlTagValueString(StringTable.DecodeAt296Length8());
			}
			if(ControlTagExists(StringTable.DecodeAt442Length10()))
			{
				this.Width = GetControlTagValueInt(StringTable.DecodeAt442Length10());
			}
			if(ControlTagExists(StringTable.DecodeAt362Length10()))
			{
				this.Height = GetControlTagValueInt(StringTable.DecodeAt362Length10());
			}
			// Tag is skipped in the workbench, in the same way as in SetDefaultControlProperties.
			if(ControlTagExists(StringTable.DecodeAt21512Length6()) && !InWorkBench)
			{
				this.Tag = GetControlTagValueString(StringTable.DecodeAt21512Length6());
			}
			if(ControlTagExists(StringTable.DecodeAt42416Length14()))
			{
				this.Visible = GetControlTagValueBoolean(StringTable.DecodeAt42416Length14());
			}
			return;

		}

		private void InitializeComponents()
		{
			// 
			// cmdAttrButton
			// 
			this.cmdAttrButton = new System.Windows.Forms.Button();
			// Layout stays suspended while the button is added and sized, then resumes without
			// forcing an immediate layout pass.
			this.SuspendLayout();
			this.cmdAttrButton.Dock = System.Windows.Forms.DockStyle.Fill;
			this.cmdAttrButton.Location = new System.Drawing.Point(0, 0);
			this.cmdAttrButton.Name = StringTable.CmdAttrButtonName();
			this.cmdAttrButton.Size = new System.Drawing.Size(192, 23);
			this.cmdAttrButton.TabIndex = 0;
			this.cmdAttrButton.Text = StringTable.CmdAttrButtonText();
			this.cmdAttrButton.UseVisualStyleBackColor = true;
			this.cmdAttrButton.Click += new System.EventHandler(this.cmdAttrButton_Click);
			this.Controls.Add(this.cmdAttrButton);
			this.Name = StringTable.CatAttributesButtonName();
			this.Size = new System.Drawing.Size(192, 23);
			this.ResumeLayout(false);
		}

		private void cmdAttrButton_Click(object sender, EventArgs e)
		{
			// This code opens the attribute editor
			
			try
			{
				// The click does nothing in the workbench or when the custom parameter is absent.
				if(!InWorkBench && ParamCache.GlobalWizardParams.CustomParamExists(StringTable.SiftXmlParamName()))
				{
					// The cast expects the stored object to be a TreeNodeCollection; any other
					// type throws, and the catch below handles it.
					TreeNodeCollection tnAttributes = 
						(TreeNodeCollection)
						ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.SiftXmlParamName());
					AttributeEditorHost.ShowAttributeEditor(tnAttributes);
				}

			}

			catch (Exception exThrown)
			{
				// The exception is published and not rethrown, so the click handler never lets it
				// propagate.
				ExceptionLogger.PublishCATException(exThrown);
			}

		}
	}
}
