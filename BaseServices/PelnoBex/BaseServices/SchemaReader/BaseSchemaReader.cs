using System;
using System.Runtime.Serialization.Formatters.Binary;
using System.Runtime.Serialization.Formatters.Soap;
using EnvDTE;
using ADODB;
using System.Windows.Forms;
using System.Security.Principal;
using System.Management;
using System.DirectoryServices;
using App.Resources2;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.Generate;



namespace PelnoBex.BaseServices.SchemaReader
{
    /// <summary>
    /// Base for schema readers. Progress goes to subscribers of SchemaReadEvent through
    /// StatusChanged.
    /// </summary>
    public class BaseSchemaReader
    {
        #region Events

        public delegate void SchemaReadEventHandler(object sender, SchemaEventArgs e);

        public  event SchemaReadEventHandler SchemaReadEvent;

        #endregion


        public BaseSchemaReader()
        {
        }

        /// <summary>
        /// Create our own class from TreeNode so we can store our own information.
        /// This class allows us to store the connection name, schema name, table name
        /// and table type associated with a particular node.
        /// </summary>
        public class ADOTableTreeNode : TreeNode
        {
            public string ConnectionName;
            public string SchemaName;
            public string TableName;
            public string TableType;

            /// <summary>
            /// Set the parameters
            /// </summary>
            /// <param name="ConnectionName"></param>
            /// <param name="SchemaName"></param>
            /// <param name="TableName"></param>
            /// <param name="TableType"></param>
            /// <param name="Checked"></param>
            public ADOTableTreeNode(string ConnectionName, string SchemaName, string TableName, string TableType, bool Checked) : base()
            {
                try
                {
                    this.ConnectionName = ConnectionName;
                    this.SchemaName = SchemaName;
                    this.TableName = TableName;
                    this.TableType = TableType;
                    // A null schema name is not "" and takes this branch. Concatenation treats
                    // null as empty, so the text becomes the separator followed by the table name.
                    if (SchemaName!="") 
                    {
                        Text = SchemaName + StringTable.DecodeAt246Length2() + TableName;
                    }
                    else
                    {
                        Text = TableName;
                    }
                    this.Checked = Checked;
                }
                catch (Exception ex)
                {
                    ExceptionLogger.PublishCATException(ex);
                }
            }

            /// <summary>
            /// Create an exact copy of the current node.
            /// </summary>
            /// <returns>copy of the node in question</returns>
            public override object Clone() 
            {
                // Only the four names and the check state carry over; child nodes and other
                // TreeNode state are not copied.
                return new ADOTableTreeNode(ConnectionName, SchemaName, TableName,TableType ,Checked);
            }


        }        // end ADOTableTreeNode class

        /// <summary>
        /// This class stores information on what ADO schema items
        /// are selected.
        /// </summary>
        [Serializable]
        public class ADOSelectedItem 
        {
            public string ConnectionName;
            public string SchemaName;
            public string TableName;

            /// <summary>
            /// Constructor that saves off information on what schema items are
            /// currently selected.
            /// </summary>
            /// <param name="ConnectionName">name of selected connection</param>
            /// <param name="SchemaName">name of selected schema</param>
            /// <param name="TableName">name of selected table</param>
            public ADOSelectedItem(string ConnectionName, string SchemaName, string TableName) 
            {
                try
                {
                    this.ConnectionName = ConnectionName;
                    this.SchemaName = SchemaName;
                    this.TableName = TableName;
                }
                catch (Exception ex)
                {
                    ExceptionLogger.PublishCATException(ex);
                }
            }

            /// <summary>
            /// Leaves all three fields null.
            /// </summary>
            internal ADOSelectedItem()
            {
            }

        }        // end ADOSelectedItem class


        /// <summary>
        /// A handler that throws is logged here instead of reaching the reader that raised the
        /// event.
        /// </summary>
        protected virtual void OnSchemaRead(SchemaEventArgs e)
        {
            try
            {
            if (SchemaReadEvent != null)
            {
                SchemaReadEvent(this, e);
            }
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }


        /// <summary>
        /// The percentage is passed on as given, with no range check.
        /// </summary>
        public void StatusChanged(string schemaItem, int percentageComplete)
        {   
           try
            {
                SchemaEventArgs e = new SchemaEventArgs(schemaItem,percentageComplete);
                OnSchemaRead(e);
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

    }
}
