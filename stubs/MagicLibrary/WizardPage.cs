// Stand-in for the Magic user-interface library, which is not served here: one page of the wizard.
using System.Windows.Forms;

namespace Crownwood.Magic.Controls
{
    /// <summary>
    /// A panel that the wizard shows as one of its pages, under its title.
    /// </summary>
    public class WizardPage : Panel
    {
        public string Title { get; set; }
    }
}
