using System.Configuration;

namespace PelnoBex.BaseServices.ConnectionAccess
{
	/// <summary>
	/// The connection string that the host configures for an unattended run.
	/// </summary>
	public static class ConnectionStringAccessor
	{
		public const string ConnectionStringSetting = "ConnectionString";

		/// <summary>
		/// The host's application setting ConnectionString, or "" when it has none.
		/// </summary>
		public static string GetConnectionString()
		{
			return ConfigurationManager.AppSettings[ConnectionStringSetting] ?? "";
		}
	}
}
