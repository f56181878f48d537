namespace PelnoBex.BaseServices.UserControls
{
    /// <summary>
    /// The names of the help button's own child tags: the balloon's caption and text, and the
    /// user guide's topic.
    /// </summary>
    public static class CustomChildTagTypes
    {
        public const string HELPCAPTION = "HelpCaption";
        public const string HELPCONTENT = "HelpContent";
        public const string HELPLINK = "HelpLink";
    }
}
