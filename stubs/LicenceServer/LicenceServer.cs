// Stand-in for the licence server, which can't be had here: it refuses every licence key.
namespace LicenceServer
{
    public static class LicenceService
    {
        /// <summary>
        /// Whether the server accepts the key: never.
        /// </summary>
        public static bool Register(string licenceKey)
        {
            return false;
        }
    }
}
