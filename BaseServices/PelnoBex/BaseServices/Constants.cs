namespace PelnoBex.BaseServices
{
    /// <summary>
    /// Names and texts shared by the wizard's pages and the connection settings.
    /// </summary>
    public static class Constants
    {
        public const string AmpersandXmlEncode = "&";
        public const string AmpersandXmlEncodeReplace = "&amp;";
        public const string SingleQuoteXmlEncode = "'";
        public const string SingleQuoteXmlEncodeReplace = "&apos;";
        public const string LessThanXmlEncodeReplace = "&lt;";

        // Wizard parameters
        public const string StoredDatabaseCredentialUsername = "StoredDatabaseCredentialUsername";
        public const string StoredDatabaseCredentialPassword = "StoredDatabaseCredentialPassword";
        public const string GenerationErrors = "GenerationErrors";
        public const string EntityNm = "EntityNm";

        // The label that shows the imported entity
        public const string CodeGenImportEntityNameLable = "lblCodeGenImportEntityName";

        // Machine-wide settings (RegistryAccessor value paths)
        public const string HKLMRegKey_Common_Root_Path_PelnoBexAuthRequired = @"SOFTWARE\PelnoBex\Common\AuthRequired";
        public const string HKLMRegKey_Common_Root_Path_PelnoBexCommonRootPath = @"SOFTWARE\PelnoBex\Common\CommonRootPath";
    }
}
