using System;

namespace PelnoBex.BaseServices.Generate
{
    /// <summary>
    /// The schema item being read and how far the work has come, in percent.
    /// </summary>
    public class SchemaEventArgs : EventArgs
    {
        public SchemaEventArgs(string schemaItem, int percentageComplete)
        {
            SchemaItem = schemaItem;
            PercentageComplete = percentageComplete;
        }

        public string SchemaItem { get; private set; }

        public int PercentageComplete { get; private set; }
    }
}
