/*
 * Shows a grid of roles, each with two boolean flags, on a wizard page; merges roles read from a
 * database into the stored list and saves the edited list back to the wizard's shared parameters.
 * Each constructor runs InitializeComponent, then defaults, then optional settings from an
 * XmlNode. On load, outside the workbench, a table style is added first and LoadUserRoles takes a
 * DataSet from the parameter cache or from XML and XSD files, adds database roles it lacks and
 * binds it to the grid. SaveParameters reads the bound DataSet back, builds three joined name
 * lists and stores them with the DataSet in ParamCache.GlobalWizardParams, under the same key
 * LoadUserRoles checks first.
 */
using System;
using System.Text;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Xml;
using System.Xml.XPath;
using System.Xml.Xsl;
using System.IO;
using System.Data;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Resources;
using System.Collections.Generic;

using App.Resources2;
using BaseServices.Properties;
using PelnoBex.BaseServices;
using PelnoBex.BaseServices.WizardForm;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.Orchestration;
using PelnoBex.BaseServices.ConnectionItem;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.SQLRepository;

namespace PelnoBex.BaseServices.UserControls
{
    /// <summary>
    /// Inherits from BaseUserControl
    /// </summary>
    public class CATUserRoleDataGrid : CATBaseUserControl
    {
        #region Class Member Declarations

        /// <summary>
        /// The grid that all three properties forward to. It also holds the bound DataSet that
        /// SaveParameters reads back through DataSource.
        /// </summary>
        private System.Windows.Forms.DataGrid dgrdDataView;
        private PageSetupDialog PSD;
        /// <summary>
        /// Backing fields for the properties below. Each property keeps its value here even when
        /// the grid does not exist yet.
        /// </summary>
        private bool mblnReadOnly = false;
        private string mstrCaptionText = "";
        private bool mblnCaptionVisible = true;
        #endregion

        #region Class Properties

        /// <summary>
        /// Caption that displays on the UI over the generated grid
        /// </summary>
        public string CaptionText
        {
            get
            {
                return mstrCaptionText;
            }
            set
            {
                // The value is kept in the field first, so it is not lost if the grid has not been
                // created yet. It is forwarded to the grid only once the grid exists.
                mstrCaptionText = value;
                if (dgrdDataView != null)
                    dgrdDataView.CaptionText = value;
            }
        }
        /// <summary>
        /// Set whether the caption is displayed.
        /// </summary>
        public bool CaptionVisible
        {
            get
            {
                return mblnCaptionVisible;
            }
            set
            {
                // Stored first and forwarded only when the grid exists, the same way as
                // CaptionText.
                mblnCaptionVisible = value;
                if (dgrdDataView != null)
                    dgrdDataView.CaptionVisible = value;
            }
        }
        /// <summary>
        ///  Flag that controls whether the user can edit the displayed values in the grid.
        /// </summary>
        public bool ReadOnly
        {
            get
            {
                return mblnReadOnly;
            }
            set
            {
                // Stored first and forwarded when the grid exists. This covers the grid as a
                // whole; SetGridStyles later sets the role column's own ReadOnly to false.
                mblnReadOnly = value;

                if (dgrdDataView != null)
                    dgrdDataView.ReadOnly = value;
            }
        }

        #endregion

        #region Class Methods

        /// <summary>
        /// Overloaded constructor.  Class initialization is called.  This constructor is desiged for when the 
        /// class needs to be consutrcted without an XmlNode.
        /// </summary>
        /// <param name="objRootForm">Wizard form that is the parent wizard</param>
        public CATUserRoleDataGrid( BaseWizard objRootForm)
            : base(objRootForm)
        {
            // InitializeComponent must run before InitializeClassMembers. Otherwise the property
            // setters called from LoadDefaultValues find no grid and leave its caption and
            // read-only state unset.
            InitializeComponent();
            InitializeClassMembers(null);
        }
        /// <summary>
        /// Overloaded constructor.  Class initialization is called.
        /// </summary>
        /// <param name="XmlControlNode">XmlNode that indicates the startup parameters for the class</param>
        /// <param name="objRootForm">Wizard form that is the parent wizard</param>
        public CATUserRoleDataGrid(XmlNode XmlControlNode, BaseWizard objRootForm)
            : base(objRootForm)
        {
            // Same order as the other constructor, so the grid exists before the XmlNode values
            // are applied through the property setters.
            InitializeComponent();
            InitializeClassMembers(XmlControlNode);
        }
        /// <summary>
        /// Implement the initialization of the class here.
        /// </summary>
        /// <param name="e">XmlNode that must be present prior to class initialization.  Set to null if not used</param>
        private void InitializeClassMembers(XmlNode e)
        {
            // initailize default values
            LoadDefaultValues();

            // With a null node, as passed by the single-argument constructor, only the defaults
            // from LoadDefaultValues apply.
            if (e != null)
            {
                // The node's tag values must be loaded before LoadClassByXmlNode, because that
                // method only queries them through ControlTagExists and the GetControlTagValue
                // helpers.
                LoadControlTagValues(e);

                LoadClassByXmlNode();
            }
        }
        /// <summary>
        /// Set minimum defualts needed by the class.
        /// </summary>
        private void LoadDefaultValues()
        {
            // Resets position, size and name to zero or empty. LoadClassByXmlNode then overrides
            // only the values that have a tag in the node.
            this.Enabled = true;
            this.Left = 0;
            this.Top = 0;
            this.Name = "";
            this.Width = 0;
            this.Height = 0;

            // Tag is cleared only outside the workbench. Inside it, whatever Tag already holds is
            // kept.
            if (!InWorkBench)
            {
                this.Tag = "";
            }

            this.Visible = true;

            this.CaptionText = "";
            // By default the caption is empty and hidden. The node can turn it back on.
            this.CaptionVisible = false;

            this.ReadOnly = false;

        }
        /// <summary>
        /// Assign values to the class based on the loaded XmlNode.
        /// </summary>
        private void LoadClassByXmlNode()
        {
            // Each setting is optional. When its tag is missing, the default from
            // LoadDefaultValues stays. CaptionText, CaptionVisible and ReadOnly go through their
            // properties, so they also reach the grid.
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
                this.ReadOnly = GetControlTagValueBoolean(StringTable.DecodeAt41958Length16());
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
                // Tag is read from the node whether or not the control is in the workbench, unlike
                // the clearing in LoadDefaultValues.
                this.Tag = GetControlTagValueString(StringTable.DecodeAt21512Length6());
            }
            if (ControlTagExists(StringTable.DecodeAt42416Length14()))
            {
                this.Visible = GetControlTagValueBoolean(StringTable.DecodeAt42416Length14());
            }
        }
        /// <summary>
        /// Implement the class graphical initialization here
        /// </summary>
        private void InitializeComponent()
        {
            this.dgrdDataView = new System.Windows.Forms.DataGrid();
            this.PSD = new System.Windows.Forms.PageSetupDialog();
            ((System.ComponentModel.ISupportInitialize)(this.dgrdDataView)).BeginInit();
            this.SuspendLayout();
            // 
            // dgrdDataView
            // 
            this.dgrdDataView.DataMember = "";
            this.dgrdDataView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgrdDataView.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dgrdDataView.Location = new System.Drawing.Point(0, 0);
            this.dgrdDataView.Name = StringTable.DecodeAt71026Length20();
            this.dgrdDataView.Size = new System.Drawing.Size(808, 512);
            this.dgrdDataView.TabIndex = 0;
            this.dgrdDataView.CurrentCellChanged += new System.EventHandler(this.dgrdDataView_CurrentCellChanged);
            this.Controls.Add(this.dgrdDataView);
            this.Name = StringTable.DecodeAt17688Length38();
            this.Load += new System.EventHandler(this.CATUserRoleDataGrid_Load);
            ((System.ComponentModel.ISupportInitialize)(this.dgrdDataView)).EndInit();
            this.ResumeLayout(false);

        }



        /// <summary>
        /// overload method to recreate the known role combinations of the datagrid.
        /// </summary>
        private void LoadUserRoles()
        {
            try
            {

                //combine allowed combinations from sql and the stored dataset
                //push the values to the dataset and load to grid.
                Dictionary<string, string> sqlcolle = new Dictionary<string, string>();
                // The database lookup happens only when the primary connection string passes
                // validation. Otherwise sqlcolle stays empty, and the stored roles are shown
                // unchanged.
                string _srcstr = ConnectionItemHelper.GetPrimaryADOConnectionString();
                if (ConnectionItemHelper.IsValidADOConnectionString(_srcstr))
                {
                    sqlcolle = PullUserRolesFromSQL(_srcstr);

                }
                DataSet ds;
                // A DataSet cached under this key, which SaveParameters writes, is used ahead of
                // the files on disk. So roles edited earlier in the wizard come back as they were
                // saved.
                if (ParamCache.GlobalWizardParams.CustomParamExists(StringTable.DecodeAt17316Length18()))
                {
                    ds = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.DecodeAt17316Length18());

                }
                else
                {
                    // The data folder is a subfolder, named by the same key, under the folder
                    // given by another custom parameter. The XML data and its XSD schema are both
                    // read from it.
                    string _datafolderpath = Path.Combine(ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt50942Length32()),
                                        StringTable.DecodeAt17316Length18());
                    string _xsdfullpath = Path.Combine(_datafolderpath, StringTable.DecodeAt65276Length26());
                    string _xmlfullpath = Path.Combine(_datafolderpath, StringTable.DecodeAt17316Length26());
                    ds = XMLXSDWrapper.LoadDataSetFromXML(_xmlfullpath, _xsdfullpath);
                }

                // Only roles not already in the DataSet are added. With no database roles, the
                // DataSet is bound as loaded.
                if (sqlcolle.Count > 0)
                {
                    PushUserRolesToDS(ds, sqlcolle);
                }

                LoadDataSet(ds);


            }
            catch (System.Exception exc)
            {
                // Any failure while looking up roles, loading the files or merging is logged, and
                // the grid is left unbound. The page still loads.
                ExceptionLogger.PublishCATException(exc);
            }
        }

        /// <summary>
        /// adds combinations of user roles into the dataset
        /// </summary>
        /// <param name="ds"></param>
        /// <param name="colle"></param>
        private void PushUserRolesToDS(DataSet ds, Dictionary<string, string> colle)
        {
            // Nothing is merged when the DataSet is null, has no tables or has an empty first
            // table. In that case database roles are not shown at all.
            if (ds != null)
            {
                if (ds.Tables.Count != 0)
                {
                    if (ds.Tables[0].Rows.Count != 0)
                    {
                        string _userrolename;
                        // First pass: every role already present in the table is removed from
                        // colle. The caller's dictionary is changed in place. Example: table rows
                        // A and B with database roles B and C leave only C.
                        foreach (DataRow tablerow in ds.Tables[0].Rows)
                        {
                            _userrolename = tablerow[StringTable.DecodeAt17316Length16()].ToString();
                            if (colle.ContainsKey(_userrolename))
                            {
                                colle.Remove(_userrolename);//take the already included
                            }

                        }//the rest are added to the ds

                        DataTable dt = ds.Tables[0];
                        DataRow newRow;
                        // Second pass: each remaining role becomes a new row with both boolean
                        // columns set to false. This gives SaveParameters a bool to cast in every
                        // added row.
                        foreach (string roleitem in colle.Values)
                        {
                            newRow = dt.NewRow();
                            newRow[StringTable.DecodeAt17316Length16()] = roleitem;
                            newRow[StringTable.DecodeAt63802Length24()] = false;
                            newRow[StringTable.DecodeAt63550Length22()] = false;
                            dt.Rows.Add(newRow);

                        }
                    }

                }
            }


        }

        /// <summary>
        /// binds the dataset to the grid and draws the grid styles.
        /// </summary>
        /// <param name="ds"></param>
        private void LoadDataSet(DataSet ds)
        {
            try
            {
                // The table name used here is the same string that names the role column and the
                // table style set up in SetTableStyle. SetGridStyles finds the style by that name.
                this.dgrdDataView.SetDataBinding(ds, StringTable.DecodeAt17316Length16());
                // Styles are set after binding, because the column styles that SetGridStyles
                // fetches by column name are looked up only now.
                SetGridStyles();
            }
            catch (System.Exception exc)
            {
                ExceptionLogger.PublishCATException(exc);
            }
        }

        /// <summary>
        /// pulls role security combinations not in ds from sql default user database.
        /// </summary>
        /// <param name="connstr"></param>
        /// <returns></returns>
        private Dictionary<string, string> PullUserRolesFromSQL(string connstr)
        {
            Dictionary<string, string> colle = new Dictionary<string, string>();
            // This custom parameter filters the second query. It is read before the table check
            // even though it is not needed there.
            string _approle = ParamCache.GlobalWizardParams.FindCustomParam(StringTable.DecodeAt18072Length18());

            StringBuilder sqlstr = new StringBuilder();
            sqlstr.Append(StringTable.DecodeAt62938Length146());
            sqlstr.Append(StringTable.DecodeAt39608Length18());
            sqlstr.Append(StringTable.DecodeAt10526Length10());
            sqlstr.Append(StringTable.DecodeAt38948Length18());
            // The first query's single scalar result is parsed as an integer. Zero means the table
            // the roles come from is absent, so an empty dictionary is returned.
            int _tblexists = int.Parse(OleDbHelper.ExecuteScalar(connstr, CommandType.Text, sqlstr.ToString()).ToString());

            if (_tblexists == 0)
            {
                return colle;
            }
            sqlstr = new StringBuilder();
            sqlstr.Append(StringTable.DecodeAt60360Length116());
            sqlstr.Append(StringTable.DecodeAt28798Length172());
            // A null parameter becomes an empty string. Each single quote is doubled so the value
            // stays inside the quoted literal built around it.
            sqlstr.Append(StringTable.DecodeAt53822Length92() + (_approle ?? "").Replace("'", "''") + StringTable.DecodeAt0Length2());
            sqlstr.Append(StringTable.DecodeAt49116Length62());


            DataSet ds = OleDbHelper.ExecuteDataset(connstr, CommandType.Text, sqlstr.ToString());
            if (ds != null)
            {
                if (ds.Tables.Count != 0)
                {
                    if (ds.Tables[0].Rows.Count != 0)
                    {
                        string rolename;
                        foreach (DataRow tblrow in ds.Tables[0].Rows)
                        {
                            rolename = tblrow[StringTable.DecodeAt5398Length16()].ToString();
                            // The role name is used as both key and value. A name returned twice
                            // would make Add throw, and the catch in LoadUserRoles would then log
                            // it.
                            colle.Add(rolename, rolename);

                        }
                    }

                }
            }

            return colle;

        }

        /// <summary>
        /// Force grid to draw table style
        /// </summary>
        public void SetTableStyle()
        {
            // The style maps to the table name that LoadDataSet binds. It must be added before
            // binding so SetGridStyles can find it in TableStyles.
            DataGridTableStyle Tstyle = new DataGridTableStyle();
            Tstyle.MappingName = StringTable.DecodeAt17316Length16();
            this.dgrdDataView.TableStyles.Add(Tstyle);
        }

        /// <summary>
        /// Draw the colored headers and cell styles on the Datagrid
        /// </summary>
        private void SetGridStyles()
        {
            try
            {
                DataGridColumnStyle Rolecol;
                DataGridBoolColumn boolcol;

                // Looks up the style added in SetTableStyle and the column styles created for the
                // bound table. If either is missing, the error is logged and the default look
                // stays.
                DataGridTableStyle Tstyle = this.dgrdDataView.TableStyles[StringTable.DecodeAt17316Length16()];

                // The role column is widened to 355 and left editable, so new role names can be
                // typed in.
                Rolecol = Tstyle.GridColumnStyles[StringTable.DecodeAt17316Length16()];
                Rolecol.HeaderText = StringTable.DecodeAt50570Length18();
                Rolecol.Width = 355;
                Rolecol.ReadOnly = false;

                // Both flag columns are cast to DataGridBoolColumn. With AllowNull false, each
                // checkbox toggles only between true and false and never shows a null state.
                boolcol = (DataGridBoolColumn)Tstyle.GridColumnStyles[StringTable.DecodeAt63802Length24()];
                boolcol.HeaderText = StringTable.DecodeAt50070Length22();
                boolcol.Width = 100;
                boolcol.AllowNull = false;

                boolcol = (DataGridBoolColumn)Tstyle.GridColumnStyles[StringTable.DecodeAt63550Length22()];
                boolcol.HeaderText = StringTable.DecodeAt49722Length26();
                boolcol.Width = 100;
                boolcol.AllowNull = false;

            }
            catch (System.Exception exc)
            {
                ExceptionLogger.PublishCATException(exc);
            }
        }
        /// <summary>
        /// determine actions based on load event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CATUserRoleDataGrid_Load(object sender, System.EventArgs e)
        {
            // Inside the workbench, no data is loaded and the grid stays empty. Outside it, the
            // style has to come before LoadUserRoles because of the lookup in SetGridStyles.
            if (!InWorkBench)
            {
                SetTableStyle();
                LoadUserRoles();
            }
        }
        /// <summary>
        /// indicates when a cell is becoming an edited cell.  For a boolean column set value to false (default) instead of null.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void dgrdDataView_CurrentCellChanged(object sender, System.EventArgs e)
        {
            // Columns 1 and 2 are taken by display position, as the two flag columns after the
            // role column. A blank cell, for example in a newly added row, is set to false so the
            // bool casts in SaveParameters find a value.
            if (dgrdDataView[dgrdDataView.CurrentCell.RowNumber, 1].ToString().Length ==0)
                dgrdDataView[dgrdDataView.CurrentCell.RowNumber, 1] = false;

            if (dgrdDataView[dgrdDataView.CurrentCell.RowNumber, 2].ToString().Length == 0)
                dgrdDataView[dgrdDataView.CurrentCell.RowNumber, 2] = false;
        }
        /// <summary>
        /// Save User control parameters here.
        /// </summary>
        public override void SaveParameters()
        {
            string sharedList, createList, typelist, typename;
            sharedList = "";
            createList = "";
            typelist = "";
            typename = "";

            // The DataSource is the DataSet bound in LoadDataSet. If LoadUserRoles failed before
            // binding, it is null, the lists stay empty and null is stored.
            DataSet ds = (DataSet)dgrdDataView.DataSource;
            if (ds != null)
            {
                if (ds.Tables.Count != 0)
                {
                    if (ds.Tables[0].Rows.Count != 0)
                    {
                        bool allowadd, allowview;

                        foreach (DataRow tablerow in ds.Tables[0].Rows)
                        {

                            typename = tablerow[StringTable.DecodeAt17316Length16()].ToString();
                            // Each row is expected to hold a bool in both flag columns, and the
                            // casts depend on that. The first flag feeds sharedList and the second
                            // feeds createList.
                            allowadd = (bool)tablerow[StringTable.DecodeAt63802Length24()];
                            allowview = (bool)tablerow[StringTable.DecodeAt63550Length22()];

                            // Every role name goes into typelist with the separator placed in
                            // front, so each list starts with one extra separator.
                            typelist = typelist + StringTable.DecodeAt23434Length2() + typename;

                            if (allowadd)
                                sharedList = sharedList + StringTable.DecodeAt23434Length2() + typename;


                            if (allowview)
                                createList = createList + StringTable.DecodeAt23434Length2() + typename;


                        }

                    }
                }
            }

            // Removes the first character when it matches the separator. Example: roles A and B
            // give separator+A+separator+B, which becomes A+separator+B. A list of one character
            // or less is left unchanged.
            if (sharedList.Length > 1)
            {
                if (sharedList.Substring(0, 1) == StringTable.DecodeAt23434Length2())
                    sharedList = sharedList.Substring(1);
            }
            if (createList.Length > 1)
            {
                if (createList.Substring(0, 1) == StringTable.DecodeAt23434Length2())
                    createList = createList.Substring(1);
            }

            if (typelist.Length > 1)
            {
                if (typelist.Substring(0, 1) == StringTable.DecodeAt23434Length2())
                    typelist = typelist.Substring(1);
            }
            // The DataSet is stored under the key LoadUserRoles checks first, so reloading the
            // page shows the edited rows. The three lists are stored next to it.
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt17316Length18(), ds);
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt45980Length28(), sharedList);
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt45318Length26(), createList);
            ParamCache.GlobalWizardParams.AddCustomParam(StringTable.DecodeAt31924Length26(), typelist);

        }

        /// <summary>
        /// allows the wizard to move on.
        /// </summary>
        /// <returns></returns>
        public override bool OnNextClick()
        {
            // The page never blocks moving forward. No validation of the grid happens here.
            return true;
        }
        #endregion
    }

}
