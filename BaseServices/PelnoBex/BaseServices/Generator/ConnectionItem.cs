/*
 * Holds one database connection's settings for the generator and builds variants of its first
 * connection string for output. The plain properties only store values, while the derived ones are
 * worked out again on every read. Xml_Encode_Connection_String first runs
 * Encode_Password_For_IBM_DB2, which puts in the stored username and password from the global
 * wizard parameters, and then replaces markup characters. Sql_Client_Connection_Adjust keeps only
 * pairs whose keys are on a fixed list. The encrypted variants apply one of these steps and then
 * encrypt with a key and IV read through the key file named by a wizard parameter, so every such
 * read depends on that parameter and file.
 */
using System;

using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.Security;
using App.Resources2;

namespace PelnoBex.BaseServices.Generator
{
    public class ConnectionItem
    {
        private string _ConnectionName;
        private bool _IsFirstConnection;
        private string _ConnectionNameDefault;
        private string _ConnectionType;
        private int _NumberOfConnectionStrings;
        private string _ConnectionString1;
        private string _ConnectionString2;
        private string _ConnectionString3;
        private string _ConnectionString4;
        private string _ConnectionString5;

        private bool _InferSchema;

        private string _DatabaseType;
        private string _DatabaseName;

        private string _DelimiterStartChar;
        private string _DelimiterEndChar;
        private string _StoredProcedureStartChar;

        private string _BooleanTrueValue;
        private string _BooleanFalseValue;

        /// <summary>
        /// Store Capability Class Properties
        /// </summary>
        private bool _SupportsStoredProcedures;
        private bool _SupportsSequences;
        private bool _SupportsAutonumber;
        private bool _SupportsBooleanFields;
        private bool _SupportsMultipleConnections;
        private bool _SupportsAutoCommandBuilder;

        public string ConnectionName
        {
            get { return _ConnectionName; }
            set { _ConnectionName = value; }
        }

        public bool IsFirstConnection
        {
            get { return _IsFirstConnection; }
            set { _IsFirstConnection = value; }
        }

        public string ConnectionNameDefault
        {
            get { return _ConnectionNameDefault; }
            set { _ConnectionNameDefault = value; }
        }

        public string ConnectionType
        {
            get { return _ConnectionType; }
            set { _ConnectionType = value; }
        }

        /// <summary>
        /// Stored on its own; nothing here ties this count to the five connection string fields.
        /// </summary>
        public int NumberOfConnectionStrings
        {
            get { return _NumberOfConnectionStrings; }
            set { _NumberOfConnectionStrings = value; }
        }

        public string ConnectionString1
        {
            get { return _ConnectionString1; }
            set { _ConnectionString1 = value; }
        }

        /// <summary>
        /// The getter encrypts the first connection string as stored, with no credential
        /// substitution or filtering. The setter writes the given text unchanged into the same
        /// field as ConnectionString1, so a value set here reads back encrypted rather than as it
        /// was set.
        /// </summary>
        public string ConnectionString1Encrypted
        {
            get
            {
                // The key file location is looked up again on each read. Key and IV are both read
                // from that same location with separate extension arguments, so a change to the
                // parameter takes effect on the next read.
                string sourceKeyFile = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Build.Key_File);

                return SecurityHelper.EncryptConnectionString(_ConnectionString1, SecurityHelper.ReadKeyFile(sourceKeyFile, Build.Extension_Key), SecurityHelper.ReadIVFile(sourceKeyFile, Build.Extension_IV));
            }
            set { _ConnectionString1 = value; }
        }

        /// <summary>
        /// The credential keys carry the stored values in place of their original ones. A non-empty
        /// result ends with a connection-string separator, because Encode_Password_For_IBM_DB2 runs
        /// before the markup replacements.
        /// </summary>
        public string ConnectionString1XmlEncoded
        {
            get { return Xml_Encode_Connection_String(_ConnectionString1); }
        }

        /// <summary>
        /// Same encryption as ConnectionString1Encrypted, but applied after credential substitution
        /// and markup replacement.
        /// </summary>
        public string ConnectionString1XmlEncodedEncrypted
        {
            get
            {
                string sourceKeyFile = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Build.Key_File);
                return SecurityHelper.EncryptConnectionString(Xml_Encode_Connection_String(_ConnectionString1), SecurityHelper.ReadKeyFile(sourceKeyFile, Build.Extension_Key), SecurityHelper.ReadIVFile(sourceKeyFile, Build.Extension_IV));
            }
        }

        /// <summary>
        /// A filtered copy of the first connection string: only listed keys survive, in their
        /// original order, joined with no trailing separator.
        /// </summary>
        public string ConnectionString1SqlClient
        {
            get { return Sql_Client_Connection_Adjust(_ConnectionString1); }
        }

        public string ConnectionString1SqlClientEncrypted
        {
            get
            {
                string sourceKeyFile = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Build.Key_File);
                return SecurityHelper.EncryptConnectionString(Sql_Client_Connection_Adjust(_ConnectionString1), SecurityHelper.ReadKeyFile(sourceKeyFile, Build.Extension_Key), SecurityHelper.ReadIVFile(sourceKeyFile, Build.Extension_IV));
            }
        }

        /// <summary>
        /// The order of steps matters: filtering runs first, then credential substitution, then
        /// markup replacement. The credential keys are on the filter list, so they survive
        /// filtering and then get the stored values, and the result gains a trailing separator from
        /// the substitution step.
        /// </summary>
        public string ConnectionString1SqlClientXmlEncoded
        {
            get { return Xml_Encode_Connection_String(ConnectionString1SqlClient); }
        }

        /// <summary>
        /// Encrypts the output of ConnectionString1SqlClientXmlEncoded, which is built by the same
        /// three steps.
        /// </summary>
        public string ConnectionString1SqlClientXmlEncodedEncrypted
        {
            get
            {
                string sourceKeyFile = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Build.Key_File);
                return SecurityHelper.EncryptConnectionString(Xml_Encode_Connection_String(ConnectionString1SqlClient), SecurityHelper.ReadKeyFile(sourceKeyFile, Build.Extension_Key), SecurityHelper.ReadIVFile(sourceKeyFile, Build.Extension_IV));
            }
        }

        public string ConnectionString2
        {
            get { return _ConnectionString2; }
            set { _ConnectionString2 = value; }
        }

        /// <summary>
        /// Connection strings two to five have only a markup-encoded variant, which also goes
        /// through credential substitution; none of them has a SqlClient or encrypted form.
        /// </summary>
        public string ConnectionString2XmlEncoded
        {
            get { return Xml_Encode_Connection_String(_ConnectionString2); }
        }

        public string ConnectionString3
        {
            get { return _ConnectionString3; }
            set { _ConnectionString3 = value; }
        }

        public string ConnectionString3XmlEncoded
        {
            get { return Xml_Encode_Connection_String(_ConnectionString3); }
        }

        public string ConnectionString4
        {
            get { return _ConnectionString4; }
            set { _ConnectionString4 = value; }
        }

        public string ConnectionString4XmlEncoded
        {
            get { return Xml_Encode_Connection_String(_ConnectionString4); }
        }

        public string ConnectionString5
        {
            get { return _ConnectionString5; }
            set { _ConnectionString5 = value; }
        }

        public string ConnectionString5XmlEncoded
        {
            get { return Xml_Encode_Connection_String(_ConnectionString5); }
        }

        public bool InferSchema
        {
            get { return _InferSchema; }
            set { _InferSchema = value; }
        }

        public string DatabaseType
        {
            get { return _DatabaseType; }
            set { _DatabaseType = value; }
        }

        public string DelimiterStartChar
        {
            get { return _DelimiterStartChar; }
            set { _DelimiterStartChar = value; }
        }

        public string DelimiterEndChar
        {
            get { return _DelimiterEndChar; }
            set { _DelimiterEndChar = value; }
        }

        public string StoredProcedureStartChar
        {
            get { return _StoredProcedureStartChar; }
            set { _StoredProcedureStartChar = value; }
        }

        public string BooleanTrueValue
        {
            get { return _BooleanTrueValue; }
            set { _BooleanTrueValue = value; }
        }
        public string BooleanFalseValue
        {
            get { return _BooleanFalseValue; }
            set { _BooleanFalseValue = value; }
        }

        public bool SupportsStoredProcedures
        {
            get { return _SupportsStoredProcedures; }
            set { _SupportsStoredProcedures = value; }
        }

        public bool SupportsSequences
        {
            get { return _SupportsSequences; }
            set { _SupportsSequences = value; }
        }

        public bool SupportsAutonumber
        {
            get { return _SupportsAutonumber; }
            set { _SupportsAutonumber = value; }
        }

        public bool SupportsBooleanFields
        {
            get { return _SupportsBooleanFields; }
            set { _SupportsBooleanFields = value; }
        }

        public bool SupportsMultipleConnections
        {
            get { return _SupportsMultipleConnections; }
            set { _SupportsMultipleConnections = value; }
        }

        public bool SupportsAutoCommandBuilder
        {
            get { return _SupportsAutoCommandBuilder; }
            set { _SupportsAutoCommandBuilder = value; }
        }

        public string DatabaseName
        {
            get { return _DatabaseName; }
            set { _DatabaseName = value; }
        }


        /// <summary>
        /// Leaves every field at its default: strings null, flags false, count zero. A null
        /// connection string makes the XmlEncoded and SqlClient getters return an empty string
        /// through the catch blocks below.
        /// </summary>
        public ConnectionItem()
        {
        }

        /// <summary>
        /// A null input gives an empty string, because the substitution step catches the failed
        /// split and returns an empty string before any replacement runs.
        /// </summary>
        private string Xml_Encode_Connection_String(string lv_Input)
        {

            // Credentials are put in before encoding, so the stored username and password are
            // encoded with the rest. If this step fails, the whole result is an empty string.
            string lv_Output = Encode_Password_For_IBM_DB2(lv_Input);

            // Ampersands are replaced first; if this ran later, it would also rewrite any
            // ampersand that the quote and less-than replacements insert.
            lv_Output = lv_Output.Replace(Constants.AmpersandXmlEncode, Constants.AmpersandXmlEncodeReplace);
            lv_Output = lv_Output.Replace(Constants.SingleQuoteXmlEncode, Constants.SingleQuoteXmlEncodeReplace);
            lv_Output = lv_Output.Replace(StringTable.DecodeSegment15454_2(), Constants.LessThanXmlEncodeReplace);

            return lv_Output;
        }

        #region API and Management API Convert Methodes
        /// <summary>
        /// Keeps only the key-value pairs whose key is on a fixed list and joins them again with
        /// the connection-string separator. Example with listed keys A and C and an unlisted key B:
        /// the pieces for A, B and C give A's pair, one separator, then C's pair, with none at the
        /// end. An empty piece or a bare key is dropped, and a listed key that appears twice is
        /// kept twice.
        /// </summary>
        private string Sql_Client_Connection_Adjust(string lv_Input)
        {
            String lv_Output;
            try
            {
                lv_Output = "";
                // Split treats each character of the separator string as a separator, while the
                // joins below insert the whole string.
                String lv_ConnectionStringSeparator = StringTable.DecodeAt7638Length2();
                char[] lv_ConnectionStringSeparatorChar = lv_ConnectionStringSeparator.ToCharArray();
                String lv_KeyValueSeparator = StringTable.DecodeAt94Length2();
                char[] lv_KeyValueSeparatorChar = lv_KeyValueSeparator.ToCharArray();

                String[] lv_ConnectionStringArray = lv_Input.Split(lv_ConnectionStringSeparatorChar);
                for (int i = 0; i < lv_ConnectionStringArray.Length; i++)
                {
                    String lv_ConnectionStringArrayValue = lv_ConnectionStringArray[i];

                    String[] lv_KeyAndValue = lv_ConnectionStringArrayValue.Split(lv_KeyValueSeparatorChar, 2);
                    // A piece without a key-value separator is dropped: an empty piece or a bare
                    // key. A value may itself contain the separator.
                    if (lv_KeyAndValue.Length == 2)
                    {

                        String lv_Key = lv_KeyAndValue[0];
                        // Matching ignores case (current-culture upper-casing) and spaces around
                        // the key. The kept pair is still written with the key's original spelling
                        // and spacing, and the value is never trimmed.
                        String lv_Key_Upper_Case = lv_Key.ToUpper().Trim();

                        String lv_Value = lv_KeyAndValue[1];
                        if (lv_Key_Upper_Case.Equals(StringTable.DecodeSegment69260_32()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment31578_32()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment30964_38()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment30112_34()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment29798_30()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment29056_36()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment27844_32()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment27596_22()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment27258_12()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment26414_14()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment26414_8()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment26398_30()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment26024_14()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment25830_30()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment25160_16()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment24808_38()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment60546_36()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment23074_30()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment14476_6()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment22100_22()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment21764_16()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment21544_6()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment21380_42()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment19848_14()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment19578_28()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment19212_38()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment18410_32()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment17726_12()) ||
                            lv_Key_Upper_Case.Equals(StringTable.DecodeSegment17342_26()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment16962_14()))
                        {
                            // The separator goes only between pairs, so the output has none at the
                            // start or the end; when no pairs are kept the result is an empty
                            // string.
                            if (!lv_Output.Equals(""))
                            {
                                lv_Output = lv_Output + lv_ConnectionStringSeparator;
                            }
                            lv_Output = lv_Output + lv_Key + lv_KeyValueSeparator + lv_Value;
                        }
                    }
                }

                return lv_Output;
            }
            catch (Exception err)
            {
                // Any failure, such as a null input, is logged and gives an empty string rather
                // than a partial result.
                ExceptionLogger.PublishCATException(err);
                return "";
            }
        }

        /// <summary>
        /// Rewrites the values of the credential keys with the stored username and password and
        /// leaves other pairs unchanged. Every kept pair is followed by a separator, so a non-empty
        /// result always ends with one. Pieces without a key-value separator are dropped.
        /// </summary>
        private string Encode_Password_For_IBM_DB2(string lv_Input)
        {
            try
            {
                // Both credentials are read before any parsing, once per call; each derived getter
                // that passes through here repeats the lookup.
                string lv_User_Name = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Constants.StoredDatabaseCredentialUsername);
                string lv_User_Password = Parameters.ParamCache.GlobalWizardParams.FindCustomParam(Constants.StoredDatabaseCredentialPassword);

                string lv_Output = "";

                // Uses the same two separators as Sql_Client_Connection_Adjust, so both steps
                // split and join the string the same way.
                String lv_ConnectionStringSeparator = StringTable.DecodeAt7638Length2();
                char[] lv_ConnectionStringSeparatorChar = lv_ConnectionStringSeparator.ToCharArray();

                String lv_KeyValueSeparator = StringTable.DecodeAt94Length2();
                char[] lv_KeyValueSeparatorChar = lv_KeyValueSeparator.ToCharArray();

                String[] lv_ConnectionStringArray = lv_Input.Split(lv_ConnectionStringSeparatorChar);

                for (int i = 0; i < lv_ConnectionStringArray.Length; i++)
                {
                    String lv_ConnectionStringArrayValue = lv_ConnectionStringArray[i];

                    String[] lv_KeyAndValue = lv_ConnectionStringArrayValue.Split(lv_KeyValueSeparatorChar, 2);
                    if (lv_KeyAndValue.Length == 2)
                    {

                        String lv_Key = lv_KeyAndValue[0];
                        String lv_Key_Upper_Case = lv_Key.ToUpper().Trim();

                        String lv_Value = lv_KeyAndValue[1];

                        // One key is compared for the username and two for the password, each
                        // against the trimmed upper-case key; the key text itself is written out
                        // unchanged and only the value is replaced.
                        if (lv_Key_Upper_Case.Equals(StringTable.DecodeSegment19848_14()))
                        {
                            lv_Value = lv_User_Name;
                        }

                        if (lv_Key_Upper_Case.Equals(StringTable.DecodeSegment21764_16()) || lv_Key_Upper_Case.Equals(StringTable.DecodeSegment21544_6()))
                        {
                            lv_Value = lv_User_Password;
                        }

                        // The separator is added after every pair, unlike
                        // Sql_Client_Connection_Adjust, which puts it only between pairs.
                        lv_Output = lv_Output + lv_Key + lv_KeyValueSeparator + lv_Value + lv_ConnectionStringSeparator;
                    }
                }

                return lv_Output;
            }
            catch (Exception err)
            {
                ExceptionLogger.PublishCATException(err);
                return "";
            }
        }

        #endregion
    }
}
