/*
 * A wizard page control that lists connection rows from a shared DataSet in a DataGrid and, on
 * Next, runs a fixed series of table-creation calls using the first row. The DataSet is shared
 * through ParamCache.GlobalWizardParams under one key. LoadDatasetParams reads it from there or
 * from an XML schema file and binds it to the grid, and SaveParameters writes the grid's
 * DataSource back. LoadConnection adds a row, built from the connection string in one runtime mode
 * or through the ConnectionItemEdit dialog otherwise, then calls the MetaDataHelper,
 * SecurityHelper and ResourcesHelper methods chosen by boolean custom parameters. The event
 * handlers do nothing while InWorkBench is true, and most methods log exceptions through
 * ExceptionLogger instead of rethrowing them.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using System.IO;
using System.Xml;
using Microsoft.Win32;
using App.Resources2;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.Orchestration;
using PelnoBex.BaseServices.ConnectionAccess;
using PelnoBex.BaseServices.MetaData;
using PelnoBex.BaseServices.Security;
using PelnoBex.BaseServices.SqlCache;
using PelnoBex.BaseServices.Resources;





namespace PelnoBex.BaseServices.UserControls
{
	public class CATConnectionDataGrid : CATBaseUserControl
    {
		/// <summary>
		/// Bound to the shared DataSet in bind_Dataset; the caption and read-only properties
		/// forward their values to it once it exists.
		/// </summary>
		private System.Windows.Forms.DataGrid dataGridConnectionItems;

        /// <summary>
        /// Backing fields keep the last value set, so the properties read back correctly even when
        /// the grid has not been created yet.
        /// </summary>
        private string strCaptionText = "";
        private bool boolCaptionVisible = true;
        private bool boolReadOnly = false;
		private System.Windows.Forms.Button btnAddConnection;
		/// <summary>
		/// pbCreate and lblProgress change only through SetProgress; lblProgressLabel keeps the
		/// fixed text set in InitializeComponent.
		/// </summary>
		private System.Windows.Forms.ProgressBar pbCreate;
		private System.Windows.Forms.Label lblProgressLabel;
		private System.Windows.Forms.Label lblProgress;

        public string CaptionText
        {
            get { return strCaptionText; }
            set 
            {
                // The value is stored first and forwarded only when the grid exists, which holds
                // once InitializeComponent has run.
                strCaptionText = value;
                if (dataGridConnectionItems != null)
                {
                    dataGridConnectionItems.CaptionText = value;
                }
            }
        }

        public bool CaptionVisible
        {
            get { return boolCaptionVisible; }
            set 
            {
                boolCaptionVisible = value;
                if (dataGridConnectionItems != null)
                {
                    dataGridConnectionItems.CaptionVisible = value;
                }
            }
        }

        public bool ReadOnly
        {
            get { return boolReadOnly; }
            set 
            {
                boolReadOnly = value;
                if (dataGridConnectionItems != null)
                {
                    dataGridConnectionItems.ReadOnly = value;
                }
            }
        }

		/// <summary>
		/// Used without XML settings, so only the values from SetControlDefaults apply.
		/// </summary>
		public CATConnectionDataGrid(BaseWizard objRootForm) : base(objRootForm)
		{
			//
			// Required for Windows Form Designer support
			//
			try
			{
				// InitializeComponent must run first so the grid exists when InitializeControl's
				// property setters forward caption and read-only values to it.
				InitializeComponent();
				InitializeControl(null);
			}
			catch (Exception ex)
			{
				// A failure in either step is logged and the control is still constructed,
				// possibly only partly set up.
				ExceptionLogger.PublishCATException(ex);
			}
		}


		/// <summary>
		/// Builds the control from an XML node whose tag values override the defaults.
		/// </summary>
		public CATConnectionDataGrid(XmlNode XmlControlNode, BaseWizard objRootForm) : base(objRootForm)
		{
			//
			// Required for Windows Form Designer support
			//
			try
			{
				InitializeComponent();
				InitializeControl(XmlControlNode);
			}
			catch (Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}
		}

        /// <summary>
        /// Defaults are always applied first. With a null node they are the final values; otherwise
        /// SetControlProperties overrides each property whose tag is present.
        /// </summary>
        private void InitializeControl(XmlNode e)
        {
            SetControlDefaults();
            if (e != null)
            {
                // Loads the node's tag values into the base class so that ControlTagExists and the
                // GetControlTagValue methods can read them.
                base.LoadControlTagValues(e);
                SetControlProperties();
            }
        }

        private void SetControlDefaults()
        {
            // Left, Top, Width and Height are reset to 0 here, replacing the 787 by 502 size that
            // InitializeComponent set just before.
            this.Enabled = true;
            this.Left = 0;
            this.Top = 0;
            this.Name = "";
            this.Width = 0;
            this.Height = 0;
            // Tag is cleared only outside the workbench; inside it, any existing Tag value is
            // kept.
            if (!InWorkBench)
            {
                this.Tag = "";
            } 
            this.Visible = true;

            // These go through the properties, so the grid caption is emptied and hidden and the
            // grid is made editable.
            CaptionText = "";
            CaptionVisible = false;
            ReadOnly = false;

        }

        private void SetControlProperties()
        {
            // Each property changes only when its tag exists, so a missing tag keeps the default.
            // Because there is a single try, an exception from one lookup skips every property
            // after it.
            try
            {
                if (ControlTagExists(StringTable.DecodeAt2232Length22()))
                {
                    CaptionText = GetControlTagValueString(StringTable.DecodeAt2232Length22());
                }
                if (ControlTagExists(StringTable.DecodeAt42402Length28()))
                {
                    CaptionVisible = GetControlTagValueBoolean(StringTable.DecodeAt42402Length28());
                }
                if (ControlTagExists(StringTable.DecodeAt2092Length14()))
                {
                    this.Enabled = GetControlTagValueBoolean(StringTable.DecodeAt2092Length14());
                }
                if (ControlTagExists(StringTable.DecodeAt1844Length18()))
                {
                    this.Left = GetControlTagValueInt(StringTable.DecodeAt1844Length18());
                }
                if (ControlTagExists(StringTable.DecodeAt61252Length18()))
                {
                    this.Top = GetControlTagValueInt(StringTable.DecodeAt61252Length18());
                }
                if (ControlTagExists(StringTable.DecodeAt296Length8()))
                {
                    this.Name = GetControlTagValueString(StringTable.DecodeAt296Length8());
                }
                if (ControlTagExists(StringTable.DecodeAt41958Length16()))
                {
                    ReadOnly = GetControlTagValueBoolean(StringTable.DecodeAt41958Length16());
                }
                if (ControlTagExists(StringTable.DecodeAt442Length10()))
                {
                    this.Width = GetControlTagValueInt(StringTable.DecodeAt442Length10());
                }
                if (ControlTagExists(StringTable.DecodeAt362Length10()))
                {
                    this.Height = GetControlTagValueInt(StringTable.DecodeAt362Length10());
                }                
                if (ControlTagExists(StringTable.DecodeAt21512Length6()))
                {
                    this.Tag = GetControlTagValueString(StringTable.DecodeAt21512Length6());
                }
                if (ControlTagExists(StringTable.DecodeAt42416Length14()))
                {
                    this.Visible = GetControlTagValueBoolean(StringTable.DecodeAt42416Length14());
                }
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

        /// <summary>
        /// Builds the grid, the add button, the progress bar and two labels. The grid is anchored
        /// on all sides and stretches with the control, while the button, bar and labels stay
        /// anchored to the bottom.
        /// </summary>
        private void InitializeComponent()
        {
            this.dataGridConnectionItems = new System.Windows.Forms.DataGrid();
            this.btnAddConnection = new System.Windows.Forms.Button();
            this.pbCreate = new System.Windows.Forms.ProgressBar();
            this.lblProgressLabel = new System.Windows.Forms.Label();
            this.lblProgress = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridConnectionItems)).BeginInit();
            this.SuspendLayout();
            // 
            // dataGridConnectionItems
            // 
            this.dataGridConnectionItems.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
            this.dataGridConnectionItems.DataMember = "";
            this.dataGridConnectionItems.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dataGridConnectionItems.Location = new System.Drawing.Point(0, 0);
            this.dataGridConnectionItems.Name = StringTable.DecodeAt71026Length20();
            this.dataGridConnectionItems.Size = new System.Drawing.Size(787, 425);
            this.dataGridConnectionItems.TabIndex = 0;
            this.dataGridConnectionItems.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DataGridControlMouseUp);
            // 
            // btnAddConnection
            // 
            this.btnAddConnection.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
            this.btnAddConnection.Location = new System.Drawing.Point(296, 431);
            this.btnAddConnection.Name = StringTable.DecodeAt47086Length40();
            this.btnAddConnection.Size = new System.Drawing.Size(183, 23);
            this.btnAddConnection.TabIndex = 1;
            this.btnAddConnection.Text = StringTable.DecodeAt42882Length50();
            this.btnAddConnection.UseVisualStyleBackColor = true;
            this.btnAddConnection.Click += new System.EventHandler(this.btnAddConnection_Click);
            // 
            // pbCreate
            // 
            this.pbCreate.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.pbCreate.Location = new System.Drawing.Point(3, 478);
            this.pbCreate.Name = StringTable.DecodeAt67604Length22();
            this.pbCreate.Size = new System.Drawing.Size(784, 21);
            this.pbCreate.TabIndex = 2;
            // 
            // lblProgressLabel
            // 
            this.lblProgressLabel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.lblProgressLabel.AutoSize = true;
            this.lblProgressLabel.Location = new System.Drawing.Point(3, 456);
            this.lblProgressLabel.Name = StringTable.DecodeAt68298Length22();
            this.lblProgressLabel.Size = new System.Drawing.Size(51, 13);
            this.lblProgressLabel.TabIndex = 3;
            this.lblProgressLabel.Text = StringTable.DecodeAt67866Length18();
            // 
            // lblProgress
            // 
            this.lblProgress.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.lblProgress.Location = new System.Drawing.Point(60, 456);
            this.lblProgress.Name = StringTable.DecodeAt69176Length30();
            this.lblProgress.Size = new System.Drawing.Size(727, 13);
            this.lblProgress.TabIndex = 4;
            // 
            // CATConnectionDataGrid
            // 
            this.Controls.Add(this.lblProgress);
            this.Controls.Add(this.lblProgressLabel);
            this.Controls.Add(this.pbCreate);
            this.Controls.Add(this.btnAddConnection);
            this.Controls.Add(this.dataGridConnectionItems);
            this.Name = StringTable.DecodeAt2190Length42();
            this.Size = new System.Drawing.Size(787, 502);
            this.Load += new System.EventHandler(this.CATConnectionDataGrid_Load);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridConnectionItems)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
			
        }

        /// <summary>
        /// Gets the DataSet from the cache when present and otherwise loads it from an XML schema
        /// file, then binds it. The file path joins the directory custom parameter, the StringTable
        /// entry also used as the cache key, and a file name.
        /// </summary>
        private void LoadDatasetParams()
        {
            DataSet ds;
            try
            {
                // The cached DataSet takes priority over the file, so a DataSet stored by
                // SaveParameters is what gets rebound.
                if (ParamCache.GlobalWizardParams.CustomParamExists(StringTable.DecodeAt50588Length30()))
                {
                    ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                }
                else
                {                    
                    string targetDirectory = Path.Combine(ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt50942Length32()),StringTable.DecodeAt50588Length30());
                    string SchemaFilePath = Path.Combine(targetDirectory,StringTable.DecodeAt50588Length38());
                    // Nothing in this method stores the loaded DataSet in the cache;
                    // SaveParameters writes the grid's DataSource back under the key.
                    ds = XMLXSDWrapper.LoadDataSetSchemaFromXML(SchemaFilePath);
                }
                bind_Dataset(ds);
                // bind_Dataset already calls SetUIEnabledState, but this call still updates the
                // add button if bind_Dataset logged a failure.
                SetUIEnabledState();
            }
            catch(Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

        /// <summary>
        /// SetDatagridLayout needs the table style whose MappingName matches this data member,
        /// which SetTableStyle adds in the Load handler. Binding lets the grid fill that style's
        /// column styles from the bound table.
        /// </summary>
        private void bind_Dataset(DataSet ds)
        {
            try
            {
                dataGridConnectionItems.SetDataBinding(ds,StringTable.DecodeAt27808Length28());
                SetDatagridLayout();
                SetUIEnabledState();
            }
            catch(Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }        
        }

        /// <summary>
        /// Limits the grid to one connection row: the add button turns off once the cached
        /// DataSet's first table has a row. With no rows it turns on again, except in the runtime
        /// mode compared below, where it is left as it is. For example, one row gives Enabled
        /// false, and zero rows in another mode gives Enabled true. With no cache entry nothing
        /// changes, and a cached null throws and is logged.
        /// </summary>
        private void SetUIEnabledState()
        {
            try
            {
                if (ParamCache.GlobalWizardParams.CustomParamExists(StringTable.DecodeAt50588Length30()))
                {
                    DataSet ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                    // Tables.Count is checked first so an empty DataSet falls to the else branch
                    // instead of throwing on Tables[0].
                    if (ds.Tables.Count > 0 && ds.Tables[0].Rows.Count >= 1)
                    {
                        btnAddConnection.Enabled = false;
                    }
                    else
                    {
                        if (ParamCache.GlobalWizardParams.RuntimeMode != StringTable.DecodeAt49794Length20())
                        {
                            btnAddConnection.Enabled = true;
                        }
                    }
                }
            }
            catch(Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

        /// <summary>
        /// Adds a connection row, then calls the table-creation helpers chosen by three boolean
        /// custom parameters. In the runtime mode compared below the row is built without user
        /// input; otherwise the ConnectionItemEdit dialog collects it.
        /// </summary>
        private void LoadConnection()
        {
            try
            {
                DataSet ds = null;
                if (ParamCache.GlobalWizardParams.RuntimeMode == StringTable.DecodeAt49794Length20())
                {
                    string targetDirectory = Path.Combine(ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt50942Length32()),StringTable.DecodeAt50588Length30());
                    string SchemaFilePath = Path.Combine(targetDirectory,StringTable.DecodeAt50588Length38());
                    // The schema file gives a starting DataSet. It is replaced by the cached one
                    // when that exists, so SaveToDataSet receives the cached object rather than a
                    // fresh one.
                    ds = XMLXSDWrapper.LoadDataSetSchemaFromXML(SchemaFilePath);
                    if (ParamCache.GlobalWizardParams.CustomParamExists(StringTable.DecodeAt50588Length30()))
                    {
                        ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                    }
                    string strConnection = ConnectionStringAccessor.GetConnectionString();
                    string QuotedConnection = "";
                    // Empty for the first part, so the rebuilt string has no leading delimiter.
                    string delimiter = "";
                    // Split treats each character of the delimiter string as a separator, while
                    // the loop rejoins the parts with the whole string. A part starting with the
                    // StringTable prefix is replaced by a fixed string, and the rest are kept in
                    // order. For example, parts A, B and C with only B matching become A, the
                    // fixed string and C, joined by the delimiter.
                    string[] connectionparams = strConnection.Split(StringTable.DecodeAt7638Length2().ToCharArray());
                    foreach( string cparam in connectionparams)
                    {
                        // ToLower makes the match case-insensitive, provided the prefix itself is
                        // lower case.
                        if (cparam.ToLower().StartsWith(StringTable.DecodeAt19862Length30()))
                        {
                            QuotedConnection = QuotedConnection + delimiter + StringTable.DecodeAt48462Length56();
                        } 
                        else
                        {
                            QuotedConnection = QuotedConnection + delimiter + cparam;
                        }
                        delimiter = StringTable.DecodeAt7638Length2();
                    }

                    // The rebuilt QuotedConnection, not the raw connection string, is what goes to
                    // SaveToDataSet together with ds.
                    ConnectionItemHelper.SaveToDataSet("",StringTable.DecodeAt47526Length36(),StringTable.DecodeAt40726Length26(),false,true,true, true,true,true,false,true,ds,StringTable.DecodeAt214Length2(),StringTable.DecodeAt24Length2(),ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt18072Length18()),QuotedConnection,"","","","",StringTable.DecodeAt90Length2(),StringTable.DecodeAt66Length2(),"",StringTable.DecodeAt168Length2());                   
                }
                else
                {
                    // The dialog is modal, so the code below runs only after it closes. It is
                    // disposed explicitly because a form shown with ShowDialog is not disposed on
                    // close.
                    ConnectionItemEdit connEdit = new ConnectionItemEdit();
                    connEdit.ShowDialog();
                    connEdit.Dispose();
                }
                // Rebinds the grid to what the cache or schema file now holds, so an added row
                // shows before the creation calls run.
                LoadDatasetParams();
                {
                    bool bool_NeedSecurityTables = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt2106Length26(),false);
                    {
                        bool bool_NeedPersonalisation = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt1732Length34(),false);
                        // The DataSet is read back from the cache after the rebind. If nothing is
                        // cached this is null and the Tables access throws, which the outer catch
                        // logs.
                        ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                        {
                            System.Data.DataRow datarow = null;
                            // Only the first row is used. With no tables or no rows, datarow stays
                            // null and these three calls are skipped.
                            if (ds.Tables.Count != 0 &&ds.Tables[0].Rows.Count != 0)
                            {
                                datarow = ds.Tables[0].Rows[0];
                                MetaDataHelper.CreateMenuTable(datarow,bool_NeedPersonalisation);
                                MetaDataHelper.CreatePageGroupTables(datarow);
                                MetaDataHelper.CreateSettingsTable(datarow);
                            }

                            // This call is outside the row check, so CreateResourceTables can
                            // receive a null datarow.
                            if (ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt43802Length34(),false))
                            {
                                ResourcesHelper.CreateResourceTables(datarow);
                            }

                            // bool_NeedSecurityTables gates CreateMetaDataTables and
                            // bool_NeedPersonalisation gates CreateSecurityTables, matching the
                            // keys OnNextClick checks before the same calls. Each block re-reads
                            // the cached DataSet and first row on its own.
                            if (bool_NeedSecurityTables)
                            {
                              ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                              datarow = null;
                              if (ds.Tables.Count != 0 && ds.Tables[0].Rows.Count != 0)
                                {
                                    datarow = ds.Tables[0].Rows[0];
                                    MetaDataHelper.CreateMetaDataTables(datarow);
                                }
                            }
                            if (bool_NeedPersonalisation)
                            {
                                ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                                datarow = null;
                                if(ds.Tables.Count != 0 && ds.Tables[0].Rows.Count != 0)
                                {
                                    datarow = ds.Tables[0].Rows[0];
                                    SecurityHelper.CreateSecurityTables(datarow);
                                }
                            }
                            // Rechecks the add button now that a row may exist.
                            SetUIEnabledState();
                        }
                    }
                }
            }
            catch(Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

        /// <summary>
        /// Adds a new table style mapped to the data member used in bind_Dataset. In this class
        /// only the Load handler calls it, before the grid is bound.
        /// </summary>
        public void SetTableStyle()
        {
            try
            {
                DataGridTableStyle cstyle =new DataGridTableStyle();
                cstyle.MappingName = StringTable.DecodeAt27808Length28();
                dataGridConnectionItems.TableStyles.Add(cstyle);
            }
            catch(Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }		
        }

        /// <summary>
        /// Shows two columns, 355 and 225 pixels wide, and hides each other named column by giving
        /// it width 0. All columns are read-only, so edits go through the dialog opened from
        /// DataGridControlMouseUp. Lookups are by column name: a missing column yields null, the
        /// next line throws, and the columns after it keep their default style.
        /// </summary>
        private void SetDatagridLayout()
        {
            try
            {
                DataGridColumnStyle columnStyle;
                DataGridTableStyle tableStyle = dataGridConnectionItems.TableStyles[StringTable.DecodeAt27808Length28()];
					
                // Only this column and the fourth get a header text different from their column
                // name.
                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt19000Length28()];
                columnStyle.HeaderText = StringTable.DecodeAt3516Length30(); 
                columnStyle.Width = 355;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt24752Length34()]; 
                columnStyle.HeaderText = StringTable.DecodeAt24752Length34(); 
                // Width 0 keeps the column in the table style but takes it off the screen.
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt25646Length42()];
                columnStyle.HeaderText = StringTable.DecodeAt25646Length42();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt24616Length28()];
                columnStyle.HeaderText = StringTable.DecodeAt84632Length30();
                columnStyle.Width = 225;
                columnStyle.ReadOnly = true; 
					
                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt23814Length50()];
                columnStyle.HeaderText = StringTable.DecodeAt23814Length50();
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt43058Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt43058Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt73832Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt73832Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt21966Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt21966Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt21456Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt21456Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt69952Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt69952Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt14786Length22()];
                columnStyle.HeaderText = StringTable.DecodeAt14786Length22();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt19188Length24()];
                columnStyle.HeaderText = StringTable.DecodeAt19188Length24();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt18010Length36()];
                columnStyle.HeaderText = StringTable.DecodeAt18010Length36();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt61628Length32()];
                columnStyle.HeaderText = StringTable.DecodeAt61628Length32();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt58754Length48()];
                columnStyle.HeaderText = StringTable.DecodeAt58754Length48();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt15472Length32()];
                columnStyle.HeaderText = StringTable.DecodeAt15472Length32();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt52950Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt52950Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt14582Length48()];
                columnStyle.HeaderText = StringTable.DecodeAt14582Length48();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt13558Length34()];
                columnStyle.HeaderText = StringTable.DecodeAt13558Length34();
                columnStyle.Width = 0;
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt12660Length36()];
                columnStyle.HeaderText = StringTable.DecodeAt12660Length36();
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt11918Length42()];
                columnStyle.HeaderText = StringTable.DecodeAt11918Length42();
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt11206Length54()];
                columnStyle.HeaderText = StringTable.DecodeAt11206Length54();
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

                columnStyle = tableStyle.GridColumnStyles[StringTable.DecodeAt10074Length52()];
                columnStyle.HeaderText = StringTable.DecodeAt10074Length52();
                columnStyle.Width = 0; 
                columnStyle.ReadOnly = true; 

            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }

        }

        /// <summary>
        /// Opens the edit dialog for the clicked row. A hit on a cell or row header gives its row
        /// index, and column 0 of that row is passed as the connection text; for example, a click
        /// in row 2 passes the value at [2, 0]. Clicks elsewhere do nothing.
        /// </summary>
        private void DataGridControlMouseUp(object sender, MouseEventArgs e)
        {
            if (!InWorkBench)
            {
                try
                {
                    Point pt = new Point(e.X, e.Y);
                    DataGrid.HitTestInfo hti = dataGridConnectionItems.HitTest(pt);
                    if ( hti.Type == DataGrid.HitTestType.Cell || hti.Type == DataGrid.HitTestType.RowHeader )
                    {
                        // Column 0 is read whichever column was clicked.
                        string strConnectionText = dataGridConnectionItems[hti.Row, 0].ToString();
                        ConnectionItemEdit ConnEdit = new ConnectionItemEdit(strConnectionText);
                        ConnEdit.ShowDialog();
                        ConnEdit.Dispose();
                        // Reloads after the dialog closes so the grid and the add button reflect
                        // its changes.
                        LoadDatasetParams();
                        SetUIEnabledState();
                    }

                }
                catch (Exception ex)
                {
                    ExceptionLogger.PublishCATException(ex);
                }
            }		
        }

        /// <summary>
        /// Runs when the control loads. It adds the table style, creates a connection automatically
        /// in the runtime mode compared below when the cache holds no rows, then binds the grid. In
        /// that mode the add button is turned off first, and SetUIEnabledState never turns it back
        /// on there.
        /// </summary>
        private void CATConnectionDataGrid_Load(object sender, System.EventArgs e)
        {
            if (!InWorkBench) 
            {
                try
                {
                    SetTableStyle();

                    if (ParamCache.GlobalWizardParams.RuntimeMode == StringTable.DecodeAt49794Length20())
                    {
                        btnAddConnection.Enabled = false;
                        DataSet ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                        // A missing cache entry, an empty DataSet and an empty first table all
                        // count as having no connection. The null check comes first so the other
                        // checks never run on null.
                        if (ds == null || ds.Tables.Count == 0 || ds.Tables[0].Rows.Count == 0)
                        {
                            LoadConnection();
                        }
                    }
                    // Runs in both modes, even after LoadConnection has already bound the grid.
                    LoadDatasetParams();
                    SetUIEnabledState();
                }
                catch (Exception ex)
                {
                    ExceptionLogger.PublishCATException(ex);
                }
            }
        }

        /// <summary>
        /// Adds a connection through LoadConnection, then rechecks the button so a second row
        /// cannot be added once one exists.
        /// </summary>
        private void btnAddConnection_Click(object sender, System.EventArgs e)
        {
            if (!InWorkBench)
            {
                try
                {
                    LoadConnection();
                    SetUIEnabledState();
                }
                catch (Exception ex)
                {
                    ExceptionLogger.PublishCATException(ex);
                }
            }
         }

        /// <summary>
        /// Writes the grid's current DataSource back under the shared cache key that
        /// LoadDatasetParams and the other methods read. A null DataSource is stored as null. A
        /// source that is not a DataSet fails the cast and is logged, leaving the cache unchanged.
        /// </summary>
        public override void SaveParameters()
        {
            try
            {
                DataSet ds = (DataSet)dataGridConnectionItems.DataSource;
                ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt50588Length30(),ds);
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }

        /// <summary>
        /// Creates the tables in a fixed order, with the progress bar showing each step. Returns
        /// false when there is no connection row, the ADO connection string is invalid or a step
        /// throws, which keeps the user on the page. An exception is logged and shown, and
        /// navigation comes back.
        /// </summary>
        public override bool OnNextClick() 
        {
            // Stays true when in the workbench or when no cached DataSet exists, since both cases
            // skip all the work.
            bool boolSucceeded = true;
            try
            {
                if (!InWorkBench)
                {
                    // Locks the wizard buttons and sets the progress maximum before any step runs.
                    DisableForCreate(true);
                    int intOperationsCount = 0;
                    SetProgress(0,"");
                    if (ParamCache.GlobalWizardParams.CustomParamExists(StringTable.DecodeAt50588Length30()))
                    {
                        DataSet ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt50588Length30());
                        // Tables[0] throws if the DataSet has no tables; the catch below then logs
                        // it, shows the message and returns false.
                        if (ds.Tables[0].Rows.Count == 0)
                        {
                            System.Windows.Forms.MessageBox.Show(StringTable.DecodeAt44062Length176(),StringTable.DecodeAt40940Length42());
                            boolSucceeded = false;
                        }	
                        else
                        {
                            string strADOConnectionString = ConnectionItemHelper.GetPrimaryADOConnectionString();
                            if (!ConnectionItemHelper.IsValidADOConnectionString(strADOConnectionString))
                            {
                                System.Windows.Forms.MessageBox.Show(StringTable.DecodeAt40176Length168(),StringTable.DecodeAt40940Length42());
                                boolSucceeded = false;
                            }
                            else
                            {
                                System.Data.DataRow datarow = null;
									
                                // Always true here, because the zero-row case was handled above,
                                // so datarow is set for the three flagged steps below.
                                if (ds.Tables[0].Rows.Count != 0)
                                {
                                    datarow = ds.Tables[0].Rows[0];
                                    // Post-increment shows each step at the count before it, so
                                    // the eleven steps show values 0 through 10.
                                    SetProgress(intOperationsCount++,StringTable.DecodeAt37118Length34());
                                    MetaDataHelper.CreateMenuTable(datarow,ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt1732Length34(),false));
										
                                    SetProgress(intOperationsCount++,StringTable.DecodeAt36468Length34());
                                    SecurityHelper.AddDefaultUsersToAspNetDB(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt35794Length46());
                                    MetaDataHelper.CreatePageGroupTables(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt35126Length42());
                                    MetaDataHelper.CreateSettingsTable(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt35126Length42());
                                    MetaDataHelper.CreateImageUploadTable(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt34510Length42());
                                    SecurityHelper.CreateDBAccessUser(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt33700Length44());
                                    SQLCacheHelper.CreateSqlCacheTable(datarow);

                                    SetProgress(intOperationsCount++,StringTable.DecodeAt33044Length58());
                                    SecurityHelper.GrantPersonalisationRightsToDBAccessUser(datarow);

                                }

                                // These three steps always advance the bar. Only the creation call
                                // depends on its boolean custom parameter, read with a default of
                                // false.
                                SetProgress(intOperationsCount++,StringTable.DecodeAt31880Length44());
                                if (ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt2106Length26(),false)) 
                                {
                                    MetaDataHelper.CreateMetaDataTables(datarow);
                                }
                                    
                                SetProgress(intOperationsCount++,StringTable.DecodeAt31142Length44());
                                if (ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt1732Length34(),false)) 
                                {
                                    SecurityHelper.CreateSecurityTables(datarow);
                                }

                                SetProgress(intOperationsCount++,StringTable.DecodeAt30056Length44());
                                if (ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(StringTable.DecodeAt43802Length34(),false)) 
                                {
                                    ResourcesHelper.CreateResourceTables(datarow);
                                }
                            }
                        }

                    }
                    // Re-enables navigation on the normal path; the catch does the same, so the
                    // buttons come back either way.
                    DisableForCreate(false);
                }
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
                DisableForCreate(false);
                boolSucceeded = false;
                // The message text is the StringTable prefix followed by the exception's own
                // message.
                System.Windows.Forms.MessageBox.Show(StringTable.DecodeAt29262Length98() + ex.Message, StringTable.DecodeAt40940Length42());
            }
            // Resets the bar and label on every path, whether the steps succeeded or failed.
            SetProgress(0,"");
            return boolSucceeded;
        }

        /// <summary>
        /// Sets the bar and label, then processes pending window messages so they repaint while the
        /// steps run on the UI thread. A value outside 0 to Maximum makes the assignment throw,
        /// which is logged and also skips the label update and the repaint.
        /// </summary>
        private void SetProgress(int intSetting, string strSetting)
        {
            try
            {
                pbCreate.Value = intSetting;
                lblProgress.Text = strSetting;
                // DoEvents also dispatches user input; during the steps the wizard buttons are
                // already off from DisableForCreate.
                Application.DoEvents();
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }
        
        /// <summary>
        /// True locks the wizard with a wait cursor, and false unlocks it. Finish stays off in both
        /// states.
        /// </summary>
        private void DisableForCreate(bool boolDisable)
        {
            try
            {
                if (boolDisable)
                {
                    MyWizardForm.Cursor = Cursors.WaitCursor;
                    // Eleven matches the SetProgress steps in OnNextClick, which set values 0 to
                    // 10.
                    pbCreate.Maximum = 11;
                    MyWizardForm.Wizard.EnableFinishButton = Crownwood.Magic.Controls.WizardControl.Status.No;
                    MyWizardForm.Wizard.EnableCancelButton = Crownwood.Magic.Controls.WizardControl.Status.No;
                    MyWizardForm.Wizard.EnableNextButton = Crownwood.Magic.Controls.WizardControl.Status.No;
                    MyWizardForm.Wizard.EnableBackButton = Crownwood.Magic.Controls.WizardControl.Status.No;
                }
                else
                {
                    MyWizardForm.Wizard.EnableFinishButton = Crownwood.Magic.Controls.WizardControl.Status.No;
                    MyWizardForm.Wizard.EnableCancelButton =  Crownwood.Magic.Controls.WizardControl.Status.Yes;
                    MyWizardForm.Wizard.EnableNextButton = Crownwood.Magic.Controls.WizardControl.Status.Yes;
                    MyWizardForm.Wizard.EnableBackButton = Crownwood.Magic.Controls.WizardControl.Status.Yes;
                    MyWizardForm.Cursor = Cursors.Default;
                }
            }
            catch (Exception ex)
            {
                ExceptionLogger.PublishCATException(ex);
            }
        }


    }
}
