/*
 * Holds one process-wide WizardParams in a static field; InitCache swaps in a fresh instance, and
 * IsEscalated delegates to RegistryAccessor.
 */
namespace PelnoBex.BaseServices.Parameters
{
	public class ParamCache
	{
        public static WizardParams GlobalWizardParams = new WizardParams();

		public ParamCache()
		{
		}


        public static bool IsEscalated()
        {
            return PelnoBex.BaseServices.RegistryHelper.RegistryAccessor.IsEscalated();
        }

        public static void InitCache()
        {
            GlobalWizardParams = new WizardParams();
        }

	}
}
