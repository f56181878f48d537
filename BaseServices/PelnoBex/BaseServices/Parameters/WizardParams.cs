using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Xml;

namespace PelnoBex.BaseServices.Parameters
{
    /// <summary>
    /// The wizard's parameters: values by key, the key's case ignored. A value is a string, a flag
    /// or any object (a DataSet, a tree of nodes); a parameter of one table is kept under its
    /// connection, schema and table. Strings, flags and DataSets go to and come from parameter
    /// files.
    /// </summary>
    public class WizardParams
    {
        private const string MustGenerateTablesParam = "MustGenerateTables";

        private readonly Dictionary<string, object> customParams = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public WizardParams()
        {
            RuntimeMode = "";
        }

        /// <summary>
        /// The Visual Studio automation object that started the wizard.
        /// </summary>
        public EnvDTE.DTE ApplicationObject { get; set; }

        /// <summary>
        /// How the wizard runs; one value stands for an unattended run.
        /// </summary>
        public string RuntimeMode { get; set; }

        /// <summary>
        /// Adds the value, or replaces the one already under that key.
        /// </summary>
        public void AddCustomParam(string key, object value)
        {
            customParams[key] = value;
        }

        public void AddCustomParam(string connectionName, string schemaName, string tableName, string key, object value)
        {
            AddCustomParam(TableParamKey(connectionName, schemaName, tableName, key), value);
        }

        public bool CustomParamExists(string key)
        {
            return customParams.ContainsKey(key);
        }

        /// <summary>
        /// The value as text, or "" when the key is missing.
        /// </summary>
        public string FindCustomParam(string key)
        {
            return FindCustomParamWithDefault(key, "");
        }

        public string FindCustomParamWithDefault(string key, string defaultValue)
        {
            object value = FindCustomParamObject(key);
            return value == null ? defaultValue : Convert.ToString(value);
        }

        /// <summary>
        /// The value of a table's parameter, as AddCustomParam stored it for that table.
        /// </summary>
        public string FindCustomParamWithDefault(string connectionName, string schemaName, string tableName, string key, string defaultValue)
        {
            return FindCustomParamWithDefault(TableParamKey(connectionName, schemaName, tableName, key), defaultValue);
        }

        /// <summary>
        /// The value as a flag; the default when the key is missing or its text is no flag.
        /// </summary>
        public bool FindCustomParamBooleanWithDefault(string key, bool defaultValue)
        {
            bool value;
            return bool.TryParse(FindCustomParamWithDefault(key, "").Trim(), out value) ? value : defaultValue;
        }

        /// <summary>
        /// The stored object, or null when the key is missing.
        /// </summary>
        public object FindCustomParamObject(string key)
        {
            object value;
            return customParams.TryGetValue(key, out value) ? value : null;
        }

        /// <summary>
        /// The tables that every generated application must have, as a parameter file or page
        /// stored them; null when there are none.
        /// </summary>
        public DataSet LoadMustGenerateTables()
        {
            return FindCustomParamObject(MustGenerateTablesParam) as DataSet;
        }

        /// <summary>
        /// True when a DataSet held in the parameters, such as an exclusion list, has a row naming
        /// the table.
        /// </summary>
        public bool FindExcludedTable(string tableName)
        {
            foreach (object value in customParams.Values)
            {
                DataSet ds = value as DataSet;
                if (ds == null)
                {
                    continue;
                }
                foreach (DataTable table in ds.Tables)
                {
                    foreach (DataRow row in table.Rows)
                    {
                        foreach (object cell in row.ItemArray)
                        {
                            if (string.Equals(Convert.ToString(cell), tableName, StringComparison.OrdinalIgnoreCase))
                            {
                                return true;
                            }
                        }
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Writes the strings, flags and DataSets to a parameter file. Objects of the running
        /// wizard (the IDE, tree nodes) are not written.
        /// </summary>
        public void SerializeParameters(string filePath)
        {
            XmlDocument doc = new XmlDocument();
            doc.PreserveWhitespace = true;
            XmlElement root = doc.CreateElement("Parameters");
            doc.AppendChild(root);
            foreach (KeyValuePair<string, object> param in customParams)
            {
                string type;
                string text;
                if (param.Value is DataSet)
                {
                    StringWriter writer = new StringWriter();
                    ((DataSet)param.Value).WriteXml(writer, XmlWriteMode.WriteSchema);
                    type = "DataSet";
                    text = writer.ToString();
                }
                else if (param.Value is bool || param.Value is string)
                {
                    type = param.Value.GetType().Name;
                    text = param.Value.ToString();
                }
                else
                {
                    continue;
                }
                XmlElement node = doc.CreateElement("Param");
                node.SetAttribute("Name", param.Key);
                node.SetAttribute("Type", type);
                node.InnerText = text;
                root.AppendChild(node);
            }
            doc.Save(filePath);
        }

        /// <summary>
        /// Reads a parameter file into this store: its keys replace the same keys here, and the
        /// other keys stay.
        /// </summary>
        public void DeserializeParametersWithMerge(string filePath)
        {
            XmlDocument doc = new XmlDocument();
            doc.PreserveWhitespace = true;
            doc.Load(filePath);
            foreach (XmlElement node in doc.DocumentElement.SelectNodes("Param"))
            {
                object value = node.InnerText;
                if (node.GetAttribute("Type") == "Boolean")
                {
                    value = bool.Parse(node.InnerText);
                }
                else if (node.GetAttribute("Type") == "DataSet")
                {
                    DataSet ds = new DataSet();
                    ds.ReadXml(new StringReader(node.InnerText), XmlReadMode.ReadSchema);
                    value = ds;
                }
                AddCustomParam(node.GetAttribute("Name"), value);
            }
        }

        private static string TableParamKey(string connectionName, string schemaName, string tableName, string key)
        {
            return string.Join("|", connectionName, schemaName, tableName, key);
        }
    }
}
