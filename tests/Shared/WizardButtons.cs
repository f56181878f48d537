using System.Windows.Forms;

namespace Tests
{
    /// <summary>
    /// Finds the wizard's buttons, which have no names, by their text.
    /// </summary>
    internal static class WizardButtons
    {
        internal static Button FindButton(Control root, string text)
        {
            foreach (Control child in root.Controls)
            {
                Button found = child as Button;
                if (found == null || found.Text != text)
                {
                    found = FindButton(child, text);
                }
                if (found != null)
                {
                    return found;
                }
            }
            return null;
        }
    }
}
