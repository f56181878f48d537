using System.Windows.Forms;
using System.Xml;
using PelnoBex.BaseServices.WizardForm;

namespace PelnoBex.BaseServices.UserControls
{
    /// <summary>
    /// Base of the wizard's page controls. A control reads its settings from the child tags of its
    /// XmlNode in the wizard's definition; the wizard calls OnNextClick when the user moves on and
    /// SaveParameters on Finish.
    /// </summary>
    public class CATBaseUserControl : UserControl
    {
        private XmlNode controlNode;

        public CATBaseUserControl(BaseWizard objRootForm)
        {
            MyWizardForm = objRootForm;
        }

        /// <summary>
        /// The wizard that hosts the control.
        /// </summary>
        public BaseWizard MyWizardForm { get; private set; }

        /// <summary>
        /// True when the control is laid out with no running wizard around it.
        /// </summary>
        protected bool InWorkBench
        {
            get { return MyWizardForm == null; }
        }

        /// <summary>
        /// Puts the page's values into the wizard parameters.
        /// </summary>
        public virtual void SaveParameters()
        {
        }

        /// <summary>
        /// False keeps the user on the page.
        /// </summary>
        public virtual bool OnNextClick()
        {
            return true;
        }

        #region Tag operations

        /// <summary>
        /// Keeps the node whose child tags the other tag operations read.
        /// </summary>
        protected void LoadControlTagValues(XmlNode node)
        {
            controlNode = node;
        }

        protected bool ControlTagExists(string tagName)
        {
            return FindChildTag(tagName) != null;
        }

        protected string GetControlTagValueString(string tagName)
        {
            XmlNode tag = FindChildTag(tagName);
            return tag == null ? "" : tag.InnerText;
        }

        /// <summary>
        /// The tag's text as a flag; a text that is no flag throws.
        /// </summary>
        protected bool GetControlTagValueBoolean(string tagName)
        {
            return bool.Parse(GetControlTagValueString(tagName).Trim());
        }

        /// <summary>
        /// The tag's text as a whole number; a text that is no number throws.
        /// </summary>
        protected int GetControlTagValueInt(string tagName)
        {
            return int.Parse(GetControlTagValueString(tagName).Trim());
        }

        /// <summary>
        /// Compares names rather than running an XPath query, as a tag name may hold characters
        /// that a query can't.
        /// </summary>
        private XmlNode FindChildTag(string tagName)
        {
            if (controlNode != null)
            {
                foreach (XmlNode child in controlNode.ChildNodes)
                {
                    if (child.NodeType == XmlNodeType.Element && child.Name == tagName)
                    {
                        return child;
                    }
                }
            }
            return null;
        }

        #endregion
    }
}
