using System;

namespace PelnoBex.BaseServices.ExceptionHandler
{
    /// <summary>
    /// Thrown when the user cancels the wizard's work.
    /// </summary>
    public class CancelWizardException : Exception
    {
        public CancelWizardException(string message) : base(message)
        {
        }
    }
}
