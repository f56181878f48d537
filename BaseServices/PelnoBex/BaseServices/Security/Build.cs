namespace PelnoBex.BaseServices.Security
{
    /// <summary>
    /// The wizard parameter that names the key files of a build, and the extensions of its key
    /// and IV files.
    /// </summary>
    public static class Build
    {
        public const string Key_File = "KeyFile";
        public const string Extension_Key = ".key";
        public const string Extension_IV = ".iv";
    }
}
