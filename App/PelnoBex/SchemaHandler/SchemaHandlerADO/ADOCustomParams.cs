using PelnoBex.BaseServices.Parameters;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// The custom parameters of one schema object (a table, a column, a relationship), with the
	/// wizard parameters' API: values by key, the key's case ignored.
	/// </summary>
	public class ADOCustomParams
	{
		private readonly WizardParams customParams = new WizardParams();

		public void AddCustomParam(string key, object value)
		{
			customParams.AddCustomParam(key, value);
		}

		protected bool CustomParamExists(string key)
		{
			return customParams.CustomParamExists(key);
		}

		/// <summary>
		/// The value as text, or "" when the key is missing.
		/// </summary>
		public string FindCustomParam(string key)
		{
			return FindCustomParamWithDefault(key, "");
		}

		public virtual string FindCustomParamWithDefault(string key, string defaultValue)
		{
			return customParams.FindCustomParamWithDefault(key, defaultValue);
		}

		/// <summary>
		/// The value as a flag; the default when the key is missing or its text is no flag.
		/// </summary>
		public bool FindCustomParamBooleanWithDefault(string key, bool defaultValue)
		{
			bool value;
			return bool.TryParse(FindCustomParamWithDefault(key, "").Trim(), out value) ? value : defaultValue;
		}
	}
}
