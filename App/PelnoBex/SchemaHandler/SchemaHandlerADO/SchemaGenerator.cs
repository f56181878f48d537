/*
 * Drives a code-generation wizard: it turns the entity tree into menu and folder records, marks
 * schema tables for two parameter recordsets, creates or reuses an EnvDTE solution and its
 * projects, queues template requests per project and table, then runs them and finishes with
 * copies, serialization and saving. CreateSolution and AddItemToSolution both lead into
 * GenerateFolders and differ only in the CreateNewSolution flag. GenerateFolders calls
 * AutoGenerateProjectItems for every project template group and then ExecuteGenerate. Most state
 * passes through ParamCache.GlobalWizardParams and SchemaCache: GenerateFolders writes path and
 * flag parameters that ExecuteGenerate and the token replacement read back later. Cancellation
 * arrives through SchemaCache.HasRequestedCancel and travels upward as CancelWizardException,
 * while other exceptions are logged and swallowed.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.IO;
using System.Collections;
using EnvDTE;
using App.Resources;
using PelnoBex.BaseServices;
using PelnoBex.BaseServices.Parameters;
using PelnoBex.BaseServices.Generator;
using PelnoBex.BaseServices.ExceptionHandler;
using PelnoBex.BaseServices.Security;

namespace PelnoBex.SchemaHandler.SchemaHandlerADO
{
	/// <summary>
	/// Builds on BaseGenerator, whose helpers (AddMenuRecord, ExecuteTemplate, TemplateFileExists,
	/// StatusChanged, DirectoryCopy, CloseAllNodes, the serializers) do the file and IDE work; this
	/// class decides what is requested and in which order.
	/// </summary>
	public class SchemaGenerator : BaseGenerator
	{
		#region Global Variables

		/// <summary>
		/// Set once from SchemaCache in the constructor. The generation methods below read
		/// SchemaCache.ADOSchemaReader.Tables directly rather than this field or Tables.
		/// </summary>
		internal SchemaReader AdoSchemaReader;

		/// <summary>
		/// Tables array
		/// </summary>
		public ADOTables 		Tables;

		/// <summary>
		/// Table object
		/// </summary>
		public ADOTable Table;

		/// <summary>
		/// Entities array
		/// </summary>
		public Entities GlobalEntities;

		/// <summary>
		/// The schema the generator was built with.
		/// </summary>
		public SchemaReader Schema
		{
			get { return AdoSchemaReader; }
		}

		#endregion

		#region .ctor

		/// <summary>
		/// Copies the schema reader, its tables and the entity store out of SchemaCache, so that
		/// cache must be filled before construction. If reading it throws, the exception is logged
		/// and the fields stay null instead of the constructor failing.
		/// </summary>
		public SchemaGenerator()
		{
			try
			{
				AdoSchemaReader = SchemaCache.ADOSchemaReader;

				Tables = AdoSchemaReader.Tables;

				GlobalEntities = SchemaCache.GlobalEntities;
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

		}


		#endregion

		#region Implementations for Parameter Based Generated Folders


		/// <summary>
		/// Checks three wizard flags in turn and, on the first one set, runs GenerateFolders for a
		/// brand-new solution; if none is set the method does nothing. All three branches make the
		/// same call, so the order matters only for the early return.
		/// </summary>
		public void CreateSolution()
		{

			// Computed outside the try, so a failure here is not caught by this method's handlers
			// and reaches the caller directly.
			string strProjectFileGroup = GetProjectFileGroup();

			try
			{

				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt470Len22(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,true);
					return;
				}
				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt34Len14(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,true);
					return;
				}
				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt40118Len24(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,true);
					return;
				}
			}
			catch(CancelWizardException ex)
			{
				// Cancellation is raised again as a fresh CancelWizardException carrying the same
				// message so it reaches the wizard; any other failure below is only logged.
				throw new CancelWizardException(ex.Message);
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

		}

		/// <summary>
		/// Same flag checks as CreateSolution, but passes false to GenerateFolders, so the steps
		/// tied to a new solution (AddReferences, key files, the external tool run, the directory
		/// copies in ExecuteGenerate) are skipped.
		/// </summary>
		public void AddItemToSolution()
		{

			string strProjectFileGroup = GetProjectFileGroup();

			try
			{

				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt470Len22(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,false);
					return;
				}
				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt34Len14(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,false);
					return;
				}
				if(ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
					StringTable.TextAt40118Len24(),false) == true)
				{
					GenerateFolders(strProjectFileGroup,false);
					return;
				}


			}
			catch(CancelWizardException ex)
			{
				throw new CancelWizardException(ex.Message);
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

		}


		/// <summary>
		/// Depth-first: adds a menu record for this folder under its parent's name, then recurses
		/// into its children. Parents must be processed before children because each child reads
		/// its parent's name attribute, which this method overwrites below.
		/// </summary>
		private void RecurseBuildFolders(EntityDomain entAFolder)
		{

			string strEntityGroup = entAFolder.EntityGroup;
			int iParentEntityId = entAFolder.ParentEntityId;
			// The parent is looked up in the same entity group by ParentEntityId; its name
			// attribute becomes the parent argument of AddMenuRecord.
			EntityDomain entParent = GlobalEntities.GetEntity(strEntityGroup,iParentEntityId);
			string strParentName = entParent.GetAttribute(StringTable.Text10714Len12());
			string strFolderTemplateName = entAFolder.GetAttribute(StringTable.Text11000Len10());
			string strItemTemplateGroup = entAFolder.GetAttribute(StringTable.Text29532Len14());
			string strSerializeName = entAFolder.GetAttribute(StringTable.Text28838Len28());
			string strItemTemplatePath = entAFolder.GetAttribute(StringTable.Text10852Len8());
			bool bGenerateContainedItems = entAFolder.GetAttributeBoolean(StringTable.Text310Len14());
			string strFolderOption = entAFolder.GetAttribute(StringTable.Text3112Len10());
			string strNewFolderActualName = "";
			
			// AddMenuRecord returns the name actually given to the new record, which can differ
			// from the planned one.
			strNewFolderActualName = base.AddMenuRecord(strParentName,strFolderTemplateName,
				strItemTemplatePath,bGenerateContainedItems,strItemTemplateGroup,
				strSerializeName,strFolderOption);

			// Stores the created name under the same attribute key used to read the parent name,
			// so children built next attach to the record that really exists.
			entAFolder.SetAttribute(StringTable.Text10714Len12(), strNewFolderActualName);

			ArrayList arrChildren = GlobalEntities.GetEntityChildren(entAFolder.EntityGroup, entAFolder.EntityId);

			foreach(EntityDomain entChildFolder in arrChildren)
			{
				RecurseBuildFolders(entChildFolder);
			}
			

		}


		/// <summary>
		/// The main pipeline: publishes path parameters, optionally adds menu records, appends rows
		/// to two table recordsets, sets per-table parameters, creates or attaches the solution and
		/// projects, queues template items per project and hands the queue to ExecuteGenerate.
		/// CreateNewSolution gates references, key files and the external tool run.
		/// </summary>
		private void GenerateFolders(string strProjectFileGroup,bool CreateNewSolution)
		{
			// Stored lower-cased; the same value is also published again under BlobText015 further
			// down.
			ParamCache.GlobalWizardParams.AddCustomParam(
				StringTable.BlobText005(),
				strProjectFileGroup.ToLower());

			// Falls back to TextAt38690Len8 when unset. Comparing against that same constant later
			// switches between two modes here and in ExecuteGenerate (project path choice,
			// manifest opening, start project, node collapsing).
			string strVSBaseFilePath = ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
				StringTable.TextAt39138Len18(), 
				StringTable.TextAt38690Len8());		
			Solution _soln	= ParamCache.GlobalWizardParams.ApplicationObject.Solution;
			bool bIsAddingReferences = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.TextAt34Len14(),false);

			bool bIsOracle = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.Text25852Len34(),false);

			bool bIsAdoEnterprise = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.BlobText006(),false);

			// Default adaptor class for every table whose name lacks the marker checked in the
			// adaptor loop below.
			string strDefaultAdaptorClass = ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
				StringTable.Text33418Len24(), 
				StringTable.Text25300Len4());

			// Solution Name
			string strSolutionName = StringTable.BlobText007();

			string strProjectsFilePath = ParamCache.GlobalWizardParams.FindCustomParam(StringTable.Text37816Len28());

			string strSolutionFileGroup = ParamCache.GlobalWizardParams.FindCustomParam(StringTable.Text37382Len24());

			string strProjectFilePath = strProjectsFilePath;

			// When adding references the project path moves under the IIS root, in a folder named
			// after the solution file group.
			if(bIsAddingReferences == true)
			{
				strProjectFilePath = System.IO.Path.Combine(IISRootDir(),strSolutionFileGroup);
			}

			// With a non-default base path the IIS choice is undone unless the projects path
			// starts with BlobText010 (compared upper-cased). A projects path shorter than 7
			// characters, e.g. length 2, always reverts; the Length test short-circuits before
			// Substring(0,7), which would otherwise throw.
			if(bIsAddingReferences == true && strVSBaseFilePath != StringTable.TextAt38690Len8())
			{

				if(
					strProjectsFilePath.Length < 7 ||
					(strProjectsFilePath.ToUpper().Substring(0,7) != StringTable.BlobText010()))
				{
					strProjectFilePath = strProjectsFilePath;
				}

			}


			string strExistingProjectsFilePath = strProjectFilePath;
			// Existing-projects path is the chosen project path plus the BlobText011 segment.
			strExistingProjectsFilePath = base.PathCombine(strExistingProjectsFilePath,StringTable.BlobText011());


			// These parameters are read back later: ExecuteGenerate takes the project path from
			// TextAt16068Len32 and the solution file path from TextAt35332Len48.
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText012(),strProjectsFilePath);
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.TextAt16068Len32(),strProjectFilePath);
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText013(),strSolutionName);
			// Solution file path = project path combined with the solution file group plus the
			// BlobText009 suffix; ExecuteGenerate saves the solution there at the end.
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.TextAt35332Len48(),
				PathCombine(strProjectFilePath,strSolutionFileGroup + StringTable.BlobText009()));
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText014(),strExistingProjectsFilePath);
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText015(),strProjectFileGroup.ToLower());


			// Both flags start false and are switched to true only after projects have been
			// created in the branch below.
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText016(),false);
			ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText017(),false);

			try
			{

				if(bIsAddingReferences == true)
				{

					// Menu and folder records are built only when adding references.
					AddMenuRecords();

				}

				string strTableProjectsInclusionListRecordset = "";
				string strProjectTableName = "";
				bool bIncludeObject;

				DataSet rsMustGenerateTables = ParamCache.GlobalWizardParams.LoadMustGenerateTables();

				DataSet rsExcludedTables1 = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.BlobText018());

				DataRow rsExcludedTablesNew1;

				// First recordset: needs at least one existing row, whose project table name and
				// inclusion list are copied into every new row. A must-generate row counts only
				// when its BlobText020 column, upper-cased, equals Text19452Len8; its BlobText021
				// type then decides inclusion.
				if(rsExcludedTables1 != null)
				{
					if(rsMustGenerateTables != null && rsMustGenerateTables.Tables[0].Rows.Count != 0)
					{

						strProjectTableName = rsExcludedTables1.Tables[0].Rows[0][StringTable.Text6278Len28()].ToString();
						strTableProjectsInclusionListRecordset = rsExcludedTables1.Tables[0].Rows[0][StringTable.BlobText019()].ToString();

						foreach(DataRow rowMustGenerateTable in rsMustGenerateTables.Tables[0].Rows)
						{
							bIncludeObject = false;

							// Type BlobText022 is included only when the flag read into bIsOracle
							// is set and the Text25300Len4 exclude rule passes; type BlobText023
							// only when the enterprise flag is set; any other type is always
							// included.
							if(rowMustGenerateTable[StringTable.BlobText020()].ToString().ToUpper()==StringTable.Text19452Len8())
							{
								if(rowMustGenerateTable[StringTable.BlobText021()].ToString().ToUpper()==StringTable.BlobText022())
								{
									if(bIsOracle == true)
									{
										bIncludeObject = true;
									}

									if(bIncludeObject == true)
									{
										bIncludeObject = DerivedIncludeTableExcludeRule(StringTable.Text25300Len4(),
											rowMustGenerateTable[StringTable.Text2620Len18()].ToString());
									}

								}
								else if(rowMustGenerateTable[StringTable.BlobText021()].ToString().ToUpper()==StringTable.BlobText023())
								{
									if(bIsAdoEnterprise == true)
									{
										bIncludeObject = true;
									}
								}
								else
								{
									bIncludeObject = true;
								}

								if(bIncludeObject == true)
								{

									ParamCache.GlobalWizardParams.FindExcludedTable(rowMustGenerateTable[StringTable.Text2620Len18()].ToString());

									rsExcludedTablesNew1 = rsExcludedTables1.Tables[0].NewRow();
									// The new row's key joins the inclusion list and the table
									// name with the Text724Len2 separator; three flags are set
									// true and one false.
									rsExcludedTablesNew1[StringTable.BlobText024()] = strTableProjectsInclusionListRecordset + StringTable.Text724Len2() + rowMustGenerateTable[StringTable.Text2620Len18()].ToString();
									rsExcludedTablesNew1[StringTable.Text6278Len28()] = strProjectTableName;
									rsExcludedTablesNew1[StringTable.BlobText019()] = strTableProjectsInclusionListRecordset;
									rsExcludedTablesNew1[StringTable.Text2620Len18()] = rowMustGenerateTable[StringTable.Text2620Len18()].ToString();
									rsExcludedTablesNew1[StringTable.BlobText025()] = true;
									rsExcludedTablesNew1[StringTable.BlobText026()] = true;
									rsExcludedTablesNew1[StringTable.BlobText027()] = true;
									rsExcludedTablesNew1[StringTable.BlobText028()] = false;
									rsExcludedTables1.Tables[0].Rows.Add(rsExcludedTablesNew1);

								}
							}

						}
					}

				}

				DataRow rsExcludedTablesNew2;

				// Second recordset follows the same pattern with two differences: the qualifying
				// column is BlobText030, and the BlobText031 exclude rule is applied to every
				// included type, not only BlobText022. New rows carry two true flags.
				DataSet rsExcludedTables2 = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(StringTable.BlobText029());

				if(rsExcludedTables2 != null)
				{

					if(rsMustGenerateTables != null && rsMustGenerateTables.Tables[0].Rows.Count != 0)
					{
						strProjectTableName = rsExcludedTables2.Tables[0].Rows[0][StringTable.Text6278Len28()].ToString();
						strTableProjectsInclusionListRecordset = rsExcludedTables2.Tables[0].Rows[0][StringTable.BlobText019()].ToString();

						foreach(DataRow rowMustGenerateTable in rsMustGenerateTables.Tables[0].Rows)
						{
							bIncludeObject = false;

							if(rowMustGenerateTable[StringTable.BlobText030()].ToString().ToUpper()==StringTable.Text19452Len8())
							{
								if(rowMustGenerateTable[StringTable.BlobText021()].ToString().ToUpper()==StringTable.BlobText022())
								{
									if(bIsOracle == true)
									{
										bIncludeObject = true;
									}

								}
								else if(rowMustGenerateTable[StringTable.BlobText021()].ToString().ToUpper()==StringTable.BlobText023())
								{
									if(bIsAdoEnterprise == true)
									{
										bIncludeObject = true;
									}
								}
								else
								{

									bIncludeObject = true;

								}

								if(bIncludeObject == true)
								{

									bIncludeObject = DerivedIncludeTableExcludeRule(StringTable.BlobText031(),
										rowMustGenerateTable[StringTable.Text2620Len18()].ToString());
								}

								if(bIncludeObject == true)
								{

									rsExcludedTablesNew2 = rsExcludedTables2.Tables[0].NewRow();
									rsExcludedTablesNew2[StringTable.BlobText024()] = strTableProjectsInclusionListRecordset + StringTable.Text724Len2() + rowMustGenerateTable[StringTable.Text2620Len18()].ToString();
									rsExcludedTablesNew2[StringTable.Text6278Len28()] = strProjectTableName;
									rsExcludedTablesNew2[StringTable.BlobText019()] = strTableProjectsInclusionListRecordset;
									rsExcludedTablesNew2[StringTable.Text2620Len18()] = rowMustGenerateTable[StringTable.Text2620Len18()].ToString();
									rsExcludedTablesNew2[StringTable.BlobText032()] = true;
									rsExcludedTablesNew2[StringTable.BlobText033()] = true;
									rsExcludedTables2.Tables[0].Rows.Add(rsExcludedTablesNew2);
								}
							}

						}
					}

				}

				//***************
				//* Initialize the proper Adaptor Class
				//*

				foreach(ADOTable objTable in SchemaCache.ADOSchemaReader.Tables)
				{

					string strAdaptorClass = "";

					// Tables whose lower-cased name contains the TextAt28866Len24 marker anywhere
					// get strSolutionName as adaptor class; all others get the wizard default.
					// DerivedIncludeTableExcludeRule compares against the same marker, but as a
					// whole name.
					if(objTable.TableName.ToLower().IndexOf(StringTable.TextAt28866Len24()) != -1)
					{
						strAdaptorClass = strSolutionName;
					}
					else
					{
						strAdaptorClass = strDefaultAdaptorClass;
					}

					// Stored on the table itself, so table-scoped lookups (token replacement and
					// condition checks) can resolve it.
					objTable.AddCustomParam(StringTable.Text33418Len24(), strAdaptorClass);

				}


				foreach(ADOTable objTable in SchemaCache.ADOSchemaReader.Tables)
				{

					// Non-excluded tables publish their six layer and form settings into the
					// global store, keyed by connection, schema and table name.
					if(objTable.IsExcluded==false)
					{
						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText034(),objTable.BusinessLayer);

						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText035(),objTable.DataLayer);

						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText036(),objTable.ListForm);

						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText037(),objTable.ViewForm);

						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText038(),objTable.EditForm);

						ParamCache.GlobalWizardParams.AddCustomParam(objTable.ConnectionName, objTable.Schema, objTable.TableName
									,StringTable.BlobText039(),objTable.WebService);
					}
				}

				if(bIsAddingReferences == true)
				{
					//*** when adding references, excluded tables get no forms or web services

					foreach(ADOTable objTable in SchemaCache.ADOSchemaReader.Tables)
					{
						if(objTable.IsExcluded==true)
						{

							// Only the two form, the list form and the web service settings are
							// forced off; business and data layer settings keep their values.
							objTable.AddCustomParam(StringTable.BlobText036(),false);
							objTable.AddCustomParam(StringTable.BlobText037(),false);
							objTable.AddCustomParam(StringTable.BlobText038(),false);
							objTable.AddCustomParam(StringTable.BlobText039(),false);
						}
					}
				}


				// ***************************
				// **** Start Project Level
				// ***************************

				GenerateSolutionRequest objGenerateSolutionRequest = new GenerateSolutionRequest(_soln);

				// The same two assemblies and two namespaces are hard-coded in ExecuteTemplate;
				// ExecuteGenerate converts these lists to arrays for every item it runs.
				ArrayList arrayReferencedAssemblies = objGenerateSolutionRequest.ReferencedAssemblies;

				arrayReferencedAssemblies.AddRange(new string[]{
																	StringTable.TextAt25176Len40(),
																	StringTable.TextAt24522Len32()
															   });

				ArrayList arrayImportNamespaces = objGenerateSolutionRequest.ImportNamespaces;

				arrayImportNamespaces.AddRange(new string[]{
															   StringTable.TextAt24074Len64(),
															   StringTable.TextAt22886Len80()
														   });
				// get template locations
				string strTemplatesCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt24334Len48());
				string strTemplatesADOCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt20886Len48());
				string strTemplatesADONondbpCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt19600Len48());

				// Order matters: ExecuteGenerate probes these directories in this order and keeps
				// the last one that holds the template, skipping empty entries.
				objGenerateSolutionRequest.CustomTemplateDirectories.Add(strTemplatesCommon);
				objGenerateSolutionRequest.CustomTemplateDirectories.Add(strTemplatesADOCommon);
				objGenerateSolutionRequest.CustomTemplateDirectories.Add(strTemplatesADONondbpCommon);

				string strOutputPath = "";

				string strLocalAppDataPath = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.BlobText040());

				string strBuildWizardINI = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.BlobText041());

				// Output path = local app data folder / BuildWizardINI folder / (BlobText042 +
				// base path + BlobText043).
				strOutputPath = System.IO.Path.Combine(
					System.IO.Path.Combine(strLocalAppDataPath,strBuildWizardINI),
					StringTable.BlobText042() + 
					strVSBaseFilePath + 
					StringTable.BlobText043());
		
				// Pumps pending window messages so the wizard UI keeps responding between long IDE
				// operations; the same call recurs throughout.
				System.Windows.Forms.Application.DoEvents();

				// The controller receives this generator and the output path; CreateAllProjects
				// below is run through it.
				GeneratorController objGenerator = new GeneratorController(objGenerateSolutionRequest,this,strOutputPath);


				// Either creates the solution and all projects, or only attaches the open solution
				// to the request.
				if(objGenerateSolutionRequest.IsProjectCreateRequired==true)
				{

					System.Windows.Forms.Application.DoEvents();
				
					objGenerateSolutionRequest.CreateSolution();

					System.Windows.Forms.Application.DoEvents();

					objGenerator.CreateAllProjects();

					System.Windows.Forms.Application.DoEvents();

					/*** establish relationship between root web projects and other web projects in the solution)***/
					if(objGenerateSolutionRequest.GenerateProjectItems.Count > 1)
					{

						GenerateProjectRequest objPrimaryProjectRequest = objGenerateSolutionRequest.GenerateProjectItems[
							objGenerateSolutionRequest.GenerateProjectItems.Count-1];

						string strPrimaryProjectName = objPrimaryProjectRequest.ProjectName.ToUpper();

						foreach(GenerateProjectRequest objProjectRequest in objGenerateSolutionRequest.GenerateProjectItems)
						{
							if(objProjectRequest.ParentProjectName.ToUpper()==strPrimaryProjectName)
							{
								if(objProjectRequest.ProjectName.ToUpper() != strPrimaryProjectName)
								{
									string strCommand = "";
									string strArgs = "";

									// Command argument = BlobText044 + the project's file name +
									// TextAt17424Len2.
									strArgs = StringTable.BlobText044();
									strArgs = strArgs + objProjectRequest.CreateProjectFileName;
									strArgs = strArgs + StringTable.TextAt17424Len2();

									DTE.ExecuteCommand(strArgs, strCommand);

									Project objNewProject = GetProjectFromName(_soln, objProjectRequest.CreateProjectNodeName);

									objProjectRequest.Project = objNewProject;
		
								}
							}
						}
					}

					System.Windows.Forms.Application.DoEvents();

			
					// Marks that projects now exist; both flags were set false near the top of
					// this method.
					ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText016(),true);
					ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText017(),true);

				}
				else
				{
					// No projects are created here, so each project request keeps whatever Project
					// it already holds.
					objGenerateSolutionRequest.soln = _soln;
					System.Windows.Forms.Application.DoEvents();

				}

				if(CreateNewSolution == true)
				{

					//******Add Project References in ALL projects*********/
					objGenerateSolutionRequest.AddReferences(this);

					System.Windows.Forms.Application.DoEvents();

				}

				// Published whether or not the solution is new; the key files themselves are
				// created only for a new solution.
				string strSecurityKeyPath = System.IO.Path.Combine(strProjectFilePath,StringTable.BlobText045());

				ParamCache.GlobalWizardParams.AddCustomParam(StringTable.BlobText046(),strSecurityKeyPath);

				//For a new solution, generate the security key files also. 
				if(CreateNewSolution == true)
				{

					SecurityHelper.CreateKeyFiles(strSecurityKeyPath, StringTable.BlobText047(), StringTable.BlobText048());

				}


				if(CreateNewSolution == true)
				{
					
					// Runs only for a new solution with a non-empty tool path: launches
					// BlobText050 from that folder, hidden, with BlobText051 plus the path of a
					// solution-group file as argument, and blocks until it exits.
					string strIILTeerPath = ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
							StringTable.BlobText049(),"");

					if(strIILTeerPath != System.String.Empty)
					{

						System.Diagnostics.ProcessStartInfo procInfo = new System.Diagnostics.ProcessStartInfo(PathCombine(strIILTeerPath,
							StringTable.BlobText050()));
						procInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden;
						procInfo.Arguments = StringTable.BlobText051() +
							PathCombine(strProjectFilePath,strSolutionFileGroup+StringTable.BlobText052());


						System.Diagnostics.Process proc = System.Diagnostics.Process.Start(procInfo);

						// Wait until process completes.
						proc.WaitForExit();
						proc.Dispose();

					}
				}

				
				// ***************************
				// **** End Project Level
				// ***************************

				foreach(GenerateProjectRequest GenerateProject in objGenerateSolutionRequest.GenerateProjectItems)
				{

					// Queues items for every template group of every project. Everything queued
					// here runs only when ExecuteGenerate starts, after projects and references
					// exist.
					foreach(string strTemplateGroupProjectLevel in GenerateProject.TemplateGroups)
					{
						System.Windows.Forms.Application.DoEvents();
						AutoGenerateProjectItems(objGenerateSolutionRequest, GenerateProject.ProjectName, strTemplateGroupProjectLevel);

						System.Windows.Forms.Application.DoEvents();

					}

				}

				ExecuteGenerate(objGenerateSolutionRequest,CreateNewSolution);
			}
			catch(CancelWizardException ex)
			{
				throw new CancelWizardException(ex.Message);
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

		}

		/// <summary>
		/// Reads the last-view recordset and acts only when it has a table with at least one row.
		/// It then builds the folder tree from every menu entity under the BlobText001 path, and
		/// may add one extra common-file record.
		/// </summary>
		private void AddMenuRecords()
		{

			bool bGenerateDual = 
				ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.Text25852Len34(),false);

			DataSet rsLastView = (DataSet)ParamCache.GlobalWizardParams.FindCustomParamObject(
				StringTable.Text37090Len30());

			DataRow rsLastViewRecord = null;

			if(rsLastView.Tables.Count != 0 && rsLastView.Tables[0].Rows.Count != 0)
			{

				rsLastViewRecord = rsLastView.Tables[0].Rows[0];

				string strProjectName = rsLastViewRecord[StringTable.Text36754Len34()].ToString();

				// Top-level menus only; RecurseBuildFolders descends into their children.
				ArrayList arrEntityMenus = GlobalEntities.GetEntityChildrenByPath(
					StringTable.Text23130Len8(),
					StringTable.BlobText001());

				foreach(EntityDomain entAChildMenu in arrEntityMenus)
				{
						RecurseBuildFolders(entAChildMenu);
				}

				// The extra record is added only when the flag read into bGenerateDual is set and
				// the base path is the default TextAt38690Len8.
				if(bGenerateDual == true && 
					ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
					StringTable.TextAt39138Len18(),StringTable.TextAt38690Len8()) == StringTable.TextAt38690Len8())
				{
					// Common File Entity
					base.AddMenuRecord("",
						StringTable.BlobText002(),
						StringTable.BlobText003(),
						true,
						StringTable.BlobText004(),"","");
				}

			}
		}


		/// <summary>
		/// Runs one template outside the queued flow: first asks about a pending cancel, then picks
		/// the template directory, then delegates to base.ExecuteTemplate. bForAppConfig is not
		/// read here.
		/// </summary>
		public void ExecuteTemplate(EnvDTE.Project proj,
			EnvDTE.Solution soln,
			string TemplateScope,
			string TemplatePath,
			string OutputPath,
			bool bForAppConfig,
			bool AddThisItemToProject,
			bool FormatDocument)
		{		


			System.Windows.Forms.Application.DoEvents();

			try
			{
				// Yes clears the flag and throws CancelWizardException. No only clears it, so the
				// question returns only after a new cancel request.
				if(SchemaCache.HasRequestedCancel == true)
				{

					
					DialogResult dlgResult;

					dlgResult = MessageBox.Show(StringTable.TextAt11596Len70(),
						StringTable.Text1512Len16(),
						MessageBoxButtons.YesNo,
						MessageBoxIcon.Question);

					if(dlgResult == DialogResult.Yes)
					{
                        SchemaCache.HasRequestedCancel = false;

						throw new CancelWizardException(StringTable.TextAt9640Len46());
					}
					else
					{
						SchemaCache.HasRequestedCancel = false;
					}
				}


				string[] ReferencedAssemblies =
					{
						StringTable.TextAt25176Len40(),
						StringTable.TextAt24522Len32()
					}; 

				string[] ImportNamespaces =
					{
						StringTable.TextAt24074Len64(),
						StringTable.TextAt22886Len80()
					}; 



				// Fallback template group used when no custom directory holds the template; the
				// same constant serves as fallback in ExecuteGenerate and as the folder name in
				// AutoGenerateProjectItems.
				string strTemplateGroup = StringTable.Text6582Len16(); 

				string strTemplatesCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt24334Len48());
				string strTemplatesADOCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt20886Len48());
				string strTemplatesADONondbpCommon = ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt19600Len48());

				// Directories are checked in the order read above and the last one holding the
				// template wins. Duplicates of an earlier directory are blanked so the same directory
				// is not probed twice.
				if(strTemplatesCommon != "")
				{

					// Example: if all three settings read the same directory, the two later ones
					// are blanked and that directory is probed once. If only the ADO directory
					// holds the template, the fallback is replaced by it.
					if(strTemplatesCommon==strTemplatesADOCommon)
					{

						strTemplatesADOCommon= "";

					}

					if(strTemplatesCommon==strTemplatesADONondbpCommon)
					{

						strTemplatesADONondbpCommon="";

					}

					// Check if file exists in directory
					if(base.TemplateFileExists(TemplatePath,strTemplatesCommon)==true)
					{

						strTemplateGroup = strTemplatesCommon;
					}
				}



				if(strTemplatesADOCommon != "")
				{

					if(strTemplatesADOCommon == strTemplatesADONondbpCommon)
					{

						strTemplatesADONondbpCommon = "";

					}

					if(base.TemplateFileExists(TemplatePath,strTemplatesADOCommon)==true)
					{

						strTemplateGroup = strTemplatesADOCommon;
					}

				}


				if(strTemplatesADONondbpCommon != "")
				{

					if(base.TemplateFileExists(TemplatePath,strTemplatesADONondbpCommon)==true)
					{

						strTemplateGroup = strTemplatesADONondbpCommon;
					}
				}



				base.ExecuteTemplate(proj,soln,ReferencedAssemblies, ImportNamespaces,
					TemplateScope,	TemplatePath,OutputPath,strTemplateGroup,AddThisItemToProject,
					FormatDocument);

			}
			catch(CancelWizardException ex)
			{
				throw new CancelWizardException(ex.Message);
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}
		}

		/// <summary>
		/// Runs every queued item across all projects, reporting progress, then does the closing
		/// work: directory copies, designer reparenting, node collapsing, parameter serialization,
		/// the optional manifest, the start project and saving the solution.
		/// </summary>
		public void ExecuteGenerate(GenerateSolutionRequest objGenerateSolutionRequest, bool CreateNewSolution)
		{

			string strVSBaseFilePath = ParamCache.GlobalWizardParams.FindCustomParam(
				StringTable.TextAt39138Len18());
			string strProjectFilePath = ParamCache.GlobalWizardParams.FindCustomParam(
				StringTable.TextAt16068Len32());
			string strSolutionFilePath = ParamCache.GlobalWizardParams.FindCustomParam(
				StringTable.TextAt35332Len48());

			bool bIsAddingReferences = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.TextAt34Len14(),false);
			bool bIsADODNParameter = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.TextAt470Len22(),false);
			bool bIsADOEnterParameter = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
				StringTable.TextAt40118Len24(),false);
			Solution _soln	= ParamCache.GlobalWizardParams.ApplicationObject.Solution;

			// Generated files are added to their project unless references are being added, in
			// which case they are written to disk only.
			bool AddThisItemToProject = true;

			if(bIsAddingReferences == true)
			{
				AddThisItemToProject = false;
			}

			try
			{

				// Three extra steps cover the status calls after the loop (closing nodes,
				// serialization, final save). Example: StatusChangeCount 10 gives TotalItems 13.
				// iCurrentItem advances only for items with a non-empty status message.
				base.TotalItems = objGenerateSolutionRequest.StatusChangeCount + 3;
				int iCurrentItem = 0;

				string[] ReferencedAssemblies = (string[])objGenerateSolutionRequest.ReferencedAssemblies.ToArray(typeof(string));
				string[] ImportNamespaces = (string[])objGenerateSolutionRequest.ImportNamespaces.ToArray(typeof(string));

				foreach(GenerateProjectRequest ProjectRequest in objGenerateSolutionRequest.GenerateProjectItems)
				{

					Project proj = ProjectRequest.Project;

					foreach(GenerateRequest oItem in ProjectRequest.GenerateItems)
					{


						System.Windows.Forms.Application.DoEvents();

						// Same cancel prompt as ExecuteTemplate, checked before each item so a
						// cancel takes effect between files.
						if(SchemaCache.HasRequestedCancel == true)
						{


							DialogResult dlgResult;

							dlgResult = MessageBox.Show(StringTable.TextAt11596Len70(),
								StringTable.Text1512Len16(),
								MessageBoxButtons.YesNo,
								MessageBoxIcon.Question);

							if(dlgResult == DialogResult.Yes)
							{
                                SchemaCache.HasRequestedCancel = false;

								throw new CancelWizardException(StringTable.TextAt9640Len46());
							}
							else
							{
								SchemaCache.HasRequestedCancel = false;
							}
						}

						string StatusMessage = oItem.StatusMessage;
						string TemplateScope = oItem.TemplateScope;
						string TemplatePath = oItem.TemplatePath;
						string OutputPath = oItem.OutputPath;
						bool FormatDocument = oItem.FormatDocument;
						bool bNeverOverwrite = false;
						if(oItem.OverwriteExisting == GenerateRequest.OverwriteEnum.NeverOverwrite)
						{
							bNeverOverwrite = true;
						}

						// The public Table field holds the table of the item being generated;
						// items queued without a table set it to null.
						Table = (ADOTable)oItem.BoundObject;
						string strTemplateGroup = StringTable.Text6582Len16();

						// Every non-empty custom directory is checked and the last one holding the
						// template wins; otherwise the fallback group stays.
						foreach(string strCustomTemplateDirectory in objGenerateSolutionRequest.CustomTemplateDirectories)
						{

							if(strCustomTemplateDirectory.Length != 0)
							{

								if(base.TemplateFileExists(TemplatePath,strCustomTemplateDirectory)==true)
								{

									strTemplateGroup = strCustomTemplateDirectory;
								}
							}
						}

						if(StatusMessage.Length != 0)
						{
							base.StatusChanged(StatusMessage,base.PercentageComplete(iCurrentItem++));
						}


						//****If OutputPath doesn't exist, need to create dir***

						string strOutputDirectoryName = GetParentDirectory(OutputPath);

						// GetParentDirectory returns everything before the last separator; the
						// folder is created so the template can write its output.
						if(!Directory.Exists(strOutputDirectoryName))
						{
							Directory.CreateDirectory(strOutputDirectoryName);
						}


						bool bKeepExistingFile = false;

						FileInfo ofileinfo = new FileInfo(OutputPath);

						// An existing file is kept only for NeverOverwrite; Default and
						// AlwaysOverwrite both regenerate it here.
						if(bNeverOverwrite == true)
						{
							if(ofileinfo.Exists == true)
							{
								bKeepExistingFile = true;

							}
						}

						if(bKeepExistingFile==false)
						{

							base.ExecuteTemplate(proj,_soln,ReferencedAssemblies,
								ImportNamespaces,
								TemplateScope,
								TemplatePath,
								OutputPath,
								strTemplateGroup,AddThisItemToProject,
								FormatDocument);

						}


						System.Windows.Forms.Application.DoEvents();

					}
				}

				// Copies a folder from below the TextAt8522Len24 parameter location into the
				// project path, only for a new solution.
				if(CreateNewSolution == true)
				{

					base.DirectoryCopy(base.PathCombine(ParamCache.GlobalWizardParams.FindCustomParam(
						StringTable.TextAt8522Len24()),StringTable.TextAt8334Len48()),
						base.PathCombine(strProjectFilePath,StringTable.TextAt216Len16()),true);
				}

	
				//**Admin Pages Copy

				string strAdminPagesOption = 
					ParamCache.GlobalWizardParams.FindCustomParam(
					StringTable.TextAt24884Len22());
				// Admin pages are copied when adding references with the TextAt24884Len22 option
				// equal to Text4316Len8, or when the TextAt470Len22 flag is set, and only for a
				// new solution.
				if((bIsAddingReferences == true && strAdminPagesOption == StringTable.Text4316Len8()) ||
					bIsADODNParameter == true)
				{

					if(CreateNewSolution == true)
					{

						base.DirectoryCopy(base.PathCombine(ParamCache.GlobalWizardParams.FindCustomParam(
							StringTable.TextAt8522Len24()),StringTable.TextAt6582Len44()),
							base.PathCombine(strProjectFilePath,StringTable.TextAt5356Len12()),true);

					}

				}

				//** END Admin Pages Copy


				if(bIsADOEnterParameter == true || bIsADODNParameter == true)
				{
					// Designer files are reparented only with a non-default base path and exactly
					// one project.
					if(strVSBaseFilePath != StringTable.TextAt38690Len8() &&
						objGenerateSolutionRequest.GenerateProjectItems.Count == 1)
					{
						Project objSingleProject = objGenerateSolutionRequest.GenerateProjectItems[0].Project;

						base.ReparentDesignerFiles(objSingleProject);
					}
				}

				bool bKeepExpanded = false;
				bool bCollapseAll = true;

				// Adding references with a non-default base path keeps nodes expanded instead of
				// collapsing all.
				if(bIsAddingReferences == true && strVSBaseFilePath != StringTable.TextAt38690Len8())
				{
					bKeepExpanded = true;
					bCollapseAll = false;
				}

				if(objGenerateSolutionRequest.CloseAllNodes == true)
				{
					base.StatusChanged(StringTable.TextAt4878Len46(),base.PercentageComplete(iCurrentItem++));

					System.Windows.Forms.Application.DoEvents();

					base.CloseAllNodes(true, bCollapseAll, bKeepExpanded);
				}

				base.StatusChanged(StringTable.TextAt23280Len40(),base.PercentageComplete(iCurrentItem++));

				//************* Programmatically perform Serialization Tasks 

				
				string strSolutionPath = PathCombine(strProjectFilePath, StringTable.TextAt3122Len26());

				string strSolutionParmsFile = PathCombine(strSolutionPath,
					StringTable.TextAt2540Len34());

				base.CreateDirectory(strSolutionPath);

				base.SerializeParameters(strSolutionParmsFile);

				base.SerializeParametersSQL();


				if(objGenerateSolutionRequest.ShowManifest == true)
				{

					string strManifestFile = PathCombine(
						PathCombine(strProjectFilePath,StringTable.TextAt216Len16()), 
						StringTable.TextAt1532Len24()); 

					// With the default base path the manifest is opened through one DTE command.
					// Otherwise a command is executed and then command 207 of the TextAt106Len76
					// group is raised with the manifest path; failures in that branch are ignored.
					if(strVSBaseFilePath == StringTable.TextAt38690Len8())
					{

						DTE.ExecuteCommand(
							StringTable.TextAt21070Len16(),strManifestFile);
					}
					else
					{


						try
						{


							DTE.ExecuteCommand(
								StringTable.TextAt716Len30(),"");	

							object varArgIn = strManifestFile;
							object varArgOut = varArgIn;


							DTE.Commands.Raise( StringTable.TextAt106Len76(),
								207, 
								ref varArgIn,
								ref varArgOut );

						}
						catch{}

					}

				}

				System.Windows.Forms.Application.DoEvents();

				// Start project setup runs only when adding references with the default base path.
				// With several projects the last one flagged IsPrimaryProject is used; with one,
				// that one; with none, or no flagged project, this step is skipped.
				if(bIsAddingReferences == true && strVSBaseFilePath == StringTable.TextAt38690Len8())
				{

						Project objStartProject = null;

						if(objGenerateSolutionRequest.GenerateProjectItems.Count > 1)
						{

							foreach(GenerateProjectRequest PrimaryRequest in objGenerateSolutionRequest.GenerateProjectItems)
							{

								if(PrimaryRequest.IsPrimaryProject == true)
								{

									objStartProject = PrimaryRequest.Project;
								}
							}

						}
						else if(objGenerateSolutionRequest.GenerateProjectItems.Count == 1)
						{

							objStartProject = objGenerateSolutionRequest.GenerateProjectItems[0].Project;

						}

						if(objStartProject != null)
						{

							// After the start page is set, a folder is copied into the
							// TextAt15456Len6 subfolder of the project path and a DLL from there
							// is referenced by the start project.
							base.SetAsStartPage(objStartProject,StringTable.TextAt39312Len24());

	
							base.DirectoryCopy(base.PathCombine(ParamCache.GlobalWizardParams.FindCustomParam(
									StringTable.TextAt8522Len24()),StringTable.TextAt38716Len58()),
									base.PathCombine(strProjectFilePath,StringTable.TextAt15456Len6()),
									true);

							base.AddProjectReferenceDLL(_soln,objStartProject,base.PathCombine(
								base.PathCombine(strProjectFilePath,StringTable.TextAt15456Len6()),
								StringTable.TextAt37696Len64()));


						}

				}


				// *******************
				// * Final steps
				// *******************

				base.StatusChanged(StringTable.TextAt36802Len36(),base.PercentageComplete(iCurrentItem++));

				// Saves to the solution file path that GenerateFolders published.
				_soln.SaveAs(strSolutionFilePath);

			}
			catch(CancelWizardException ex)
			{
				throw new CancelWizardException(ex.Message);
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

		}

		/// <summary>
		/// Returns the text before the last Text6598Len2 separator. When the separator is absent
		/// the input comes back unchanged.
		/// </summary>
		private string GetParentDirectory(string strPath)
		{

			string strReturn = strPath;

			int iOffset = strPath.LastIndexOf(StringTable.Text6598Len2());

			if(iOffset != -1)
			{
				strReturn = strPath.Substring(0,iOffset);
			}

			return strReturn;
		}

		/// <summary>
		/// Turns the artifact files of one template group into queued requests for the named
		/// project. It returns without queuing when the group name is empty, no artifact groups
		/// match it, or no files are found. Exceptions are logged here, including a
		/// CancelWizardException.
		/// </summary>
		public void AutoGenerateProjectItems(GenerateSolutionRequest objGenerateSolutionRequest, 
			string ProjectName, 
			string TemplateGroup)
		{
			try
			{
				if(TemplateGroup.Length == 0)
				{
					return;
				}

				SortedList arrTemplateGroups = GetArtifactGroups(TemplateGroup);
			
				if(arrTemplateGroups.Count == 0)
				{
					return;
				}
			
				// Template folder = TextAt512Len2 prefix + (base path combined with the fallback
				// template group); used below to filter files and to strip paths down to relative
				// scope paths.
				string strTemplateDir = StringTable.TextAt512Len2() + 
					System.IO.Path.Combine(
					ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
					StringTable.TextAt39138Len18(),
					StringTable.TextAt38690Len8()),
					StringTable.Text6582Len16());
		
				DataSet rsArtifactProjectFiles = GetArtifactGroupsFiles(strTemplateDir, 
					TemplateGroup, arrTemplateGroups);

				if(rsArtifactProjectFiles != null && rsArtifactProjectFiles.Tables[0] != null &&
					rsArtifactProjectFiles.Tables[0].Rows.Count != 0)
				{

					DataView objDV = new DataView();
					objDV.Table = rsArtifactProjectFiles.Tables[0];
					objDV.AllowDelete = false;
					objDV.AllowEdit = false;
					objDV.AllowNew = false;
					// Rows are processed in the TextAt31140Len60 sort order, which sets the order
					// in which items are queued and later generated.
					objDV.Sort = StringTable.TextAt31140Len60();

					foreach(DataRowView rs in objDV)
					{
						string strFileName = rs[StringTable.TextAt8522Len24()].ToString();
						string strMethod = rs[StringTable.Text196Len8()].ToString();
						string strOverwriteRegenerate = rs[StringTable.TextAt13578Len18()].ToString();

						GenerateRequest.OverwriteEnum eOverwriteExisting = GenerateRequest.OverwriteEnum.Default;

						// Overwrite text maps to AlwaysOverwrite or NeverOverwrite, compared
						// upper-cased; any other value stays Default.
						if(strOverwriteRegenerate.ToUpper() == StringTable.TextAt34984Len6())
						{
							eOverwriteExisting = GenerateRequest.OverwriteEnum.AlwaysOverwrite;
						}

						if(strOverwriteRegenerate.ToUpper() == StringTable.TextAt12916Len4())
						{
							eOverwriteExisting = GenerateRequest.OverwriteEnum.NeverOverwrite;
						}

						// The TextAt34898Len8 method means one request per table that passes the
						// file's conditions, with table tokens resolved from that table; otherwise
						// a single request resolved from global parameters only.
						if(strMethod.ToUpper() == StringTable.TextAt34898Len8())
						{

							// The list is new for each artifact row, so duplicates are suppressed
							// only among tables of one template. Example: if two tables resolve to
							// the same output path, only the first table's request is queued.
							ArrayList arrAttemptedOutputPaths = new ArrayList();

							foreach(ADOTable objTable in SchemaCache.ADOSchemaReader.Tables)
							{

								if(this.LookupEvaluateProjectLevelTask(strFileName, objTable))
								{
									// Stripping the template folder plus separator leaves the path
									// relative to the template directory.
									string strScopeTemplatePath = strFileName.Replace(strTemplateDir + StringTable.Text6598Len2(),"");
									string strOutputCommand = ReplaceTokenArtifactLineTokens(rs[StringTable.TextAt6540Len22()].ToString(),objTable);

									string strTemplateCommand = ReplaceTokenArtifactLineTokens(rs[StringTable.TextAt34768Len20()].ToString(), objTable);
	
									if(strTemplateCommand.IndexOf(StringTable.TextAt106Len2()) != -1)
									{

										MessageBox.Show(strTemplateCommand);

									}

									GenerateRequest objGenerateItem = new
										GenerateRequest(strOutputCommand,strMethod,strScopeTemplatePath,
										strTemplateCommand,objTable,
										eOverwriteExisting,false);


									// VerifyOutputPath returns true for a path already queued, so
									// false here means the path is new.
									if(VerifyOutputPath(objGenerateItem.OutputPath,  arrAttemptedOutputPaths) == false)
									{

	
										objGenerateSolutionRequest.GenerateProjectItems[ProjectName].GenerateItems.Add(objGenerateItem);
										arrAttemptedOutputPaths.Add(objGenerateItem.OutputPath);

									}
								}
							}
						}
						else
						{
							// Conditions are evaluated with a null table, so every condition row
							// reads global parameters.
							if(this.LookupEvaluateProjectLevelTask(strFileName, null))
							{

								string strScopeTemplatePath = strFileName.Replace(strTemplateDir + StringTable.Text6598Len2(),"");

								string strOutputCommand = ReplaceTokenArtifactLineTokens(rs[StringTable.TextAt6540Len22()].ToString(),null);
								string strTemplateCommand = ReplaceTokenArtifactLineTokens(rs[StringTable.TextAt34768Len20()].ToString(), null);

								GenerateRequest objGenerateItem = new GenerateRequest(strOutputCommand,
									strMethod,strScopeTemplatePath,strTemplateCommand,null,
										eOverwriteExisting,false);
									
								objGenerateSolutionRequest.GenerateProjectItems[ProjectName].GenerateItems.Add(objGenerateItem);
									 
							}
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
		/// Case-insensitive membership test: "A\B.cs" against a list holding "a\b.CS" gives true,
		/// meaning the path was already seen. An empty list gives false.
		/// </summary>
		private bool VerifyOutputPath(string strPath, ArrayList arrPaths)
		{
			bool bReturn = false;

			foreach(string strTestPath in arrPaths)
			{
				if(strPath.ToLower() == strTestPath.ToLower())
				{
					bReturn = true;
					break;
				}
			}
			
			return bReturn;
		}

		
		/// <summary>
		/// Collects the names of artifact groups matching the filter, sorted and keyed by name. A
		/// duplicate name makes SortedList.Add throw; that is logged and the partly filled list
		/// returned.
		/// </summary>
		private SortedList GetArtifactGroups(string strArtifactGroup)
		{			
			SortedList retVal = new SortedList();
			
			try
			{
				DataView dv = new DataView();
				dv.Table = SchemaCache.dsArtifacts.Tables[StringTable.TextAt10294Len12()];
				dv.AllowDelete = false; dv.AllowEdit = false; dv.AllowNew = false;
				// The filter text is built by plain concatenation around the group name.
				dv.RowFilter = StringTable.TextAt17566Len18() + strArtifactGroup + StringTable.Text1736Len2();
				dv.Sort = StringTable.TextAt8522Len24();
				
				string strArtifactGroupName;
				foreach(DataRowView row in dv)
				{
					strArtifactGroupName = row[StringTable.TextAt8522Len24()].ToString();
					retVal.Add(strArtifactGroupName, strArtifactGroupName);
				}
			}
			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

			return retVal;
		}

		/// <summary>
		/// Copies the rows of the first artifacts table whose TextAt8522Len24 value passes
		/// IsArtifactGroupInArray into a new table of the same shape. With no source rows the
		/// returned DataSet holds no table.
		/// </summary>
		private DataSet GetArtifactGroupsFiles(string strDir, 
			string strArtifactGroup, SortedList arrArtifactGroups)
		{
			
			DataSet dsLocal = new DataSet();		

			try
			{
			
				if (SchemaCache.dsArtifacts != null && 
					SchemaCache.dsArtifacts.Tables[0] != null &&
					SchemaCache.dsArtifacts.Tables[0].Rows.Count != 0)
				{
					int numCols = SchemaCache.dsArtifacts.Tables[0].Columns.Count;
					// Clone copies columns and constraints but no rows; rows are then copied
					// column by column by index.
					DataTable dtArtifactFiles = SchemaCache.dsArtifacts.Tables[0].Clone();
					DataRow toRow;
				
					foreach (DataRow fromRow in SchemaCache.dsArtifacts.Tables[0].Rows)
					{
					
						if (IsArtifactGroupInArray(strDir, 
							arrArtifactGroups,
							fromRow[StringTable.TextAt8522Len24()].ToString()))
						{

							toRow = dtArtifactFiles.NewRow ();

							for (int i = 0; i < numCols; i++)
							{
								toRow[i] = fromRow[i];
							}
						
							dtArtifactFiles.Rows.Add (toRow);
						}	
					}
				
					dsLocal.Tables.Add(dtArtifactFiles);
				}		

			}

			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

			return dsLocal;
		}

		/// <summary>
		/// The file must be a key in the group list. Then, when strDir is non-empty and not longer
		/// than the file, the file must start with strDir, ignoring case. Example: "ab" against
		/// "ABc" passes. An empty strDir, or one longer than the file, passes without a prefix
		/// check.
		/// </summary>
		private bool IsArtifactGroupInArray(string strDir, 
			SortedList arrArtifactGroups, 
			string strArtifactGroup)
		{
			
			bool retVal = false;		

			if( arrArtifactGroups.ContainsKey(strArtifactGroup) )
			{
				if( strDir.Length!=0 && strDir.Length <= strArtifactGroup.Length )
				{
					if( strArtifactGroup.Substring(0, strDir.Length).ToUpper() == strDir.ToUpper()	)
					{
						retVal = true;
					}
				}
				else
				{
					retVal = true;
				}
			}

			return retVal;
		}

		/// <summary>
		/// Applies every condition row attached to a file location in sort order; the first failing
		/// row makes the file skipped. An exception is logged and returns the value at that point,
		/// which is true unless a veto came first.
		/// </summary>
		private bool LookupEvaluateProjectLevelTask(string strFileLocation, ADOTable objTable)
		{

			bool retVal = true;

			try
			{


				DataView dv = new DataView();
				dv.Table = SchemaCache.dsArtifacts.Tables[StringTable.TextAt7580Len20()];
				dv.AllowDelete = false;
				dv.AllowEdit = false;
				dv.AllowNew = false;
				dv.RowFilter = StringTable.TextAt39256Len32() 
					+ strFileLocation + StringTable.Text1736Len2();
				dv.Sort = StringTable.TextAt5368Len34();
				string strTestType;
				string strConditionType;
				string strTargetActionName; 
				string strActionSetting;
				string strDefaultSetting;
				bool bDefaultSetting;
				string strNegation;
				string strPropertyValue;
				bool bPropertyValue;
				foreach(DataRowView row in dv)
				{
					strTestType = row[StringTable.TextAt4440Len26()].ToString().ToUpper();


					// Any test type other than TextAt34898Len8 is treated as TextAt34264Len12,
					// which always reads global parameters.
					if(strTestType != StringTable.TextAt34898Len8())
					{
						strTestType = StringTable.TextAt34264Len12();
					}

					strConditionType = row[StringTable.TextAt3914Len16()].ToString().ToUpper();

					// Any condition type other than boolean TextAt19438Len14 is compared as a
					// string expression.
					if(strConditionType != StringTable.TextAt19438Len14())
					{

						strConditionType = StringTable.TextAt34100Len30();
					}

					strTargetActionName = row[StringTable.TextAt3580Len26()].ToString();
					strActionSetting = row[StringTable.TextAt3014Len28()].ToString();
					strDefaultSetting = row[StringTable.Text498Len24()].ToString();
					// The default is parsed from the same column read as text above, falling back
					// to false when it is not a valid boolean.
					bDefaultSetting = ParseBoolean(row[StringTable.Text498Len24()].ToString());
					strNegation = row[StringTable.TextAt1512Len20()].ToString();
					strPropertyValue = "";
					bPropertyValue = false;
				
					// A table-level test with no table falls back to the global parameters.
					if(strTestType == StringTable.TextAt34898Len8() && objTable != null)
					{
						if(strConditionType == StringTable.TextAt19438Len14())
						{
							bPropertyValue = objTable.FindCustomParamBooleanWithDefault(strTargetActionName,
								bDefaultSetting);
						}
						else
						{
							strPropertyValue = objTable.FindCustomParamWithDefault(strTargetActionName,
								strDefaultSetting);
						}
			
					}
					else
					{
						if(strConditionType == StringTable.TextAt19438Len14())
						{
							bPropertyValue = ParamCache.GlobalWizardParams.FindCustomParamBooleanWithDefault(
								strTargetActionName, bDefaultSetting);
						}
						else
						{
							strPropertyValue = ParamCache.GlobalWizardParams.FindCustomParamWithDefault(
								strTargetActionName, strDefaultSetting);
						}


					}

					bool bIsPositiveMatch = true;

					// Consume as boolean type
					if(strConditionType == StringTable.TextAt19438Len14())
					{
						// Example: a boolean condition whose value resolves to false is no match;
						// without the TextAt33598Len14 negation it vetoes the file, with it the
						// file passes.
						if(!bPropertyValue == true)
						{
							bIsPositiveMatch = false;
						}
					}
					else
					{
						// consume as expression string type
						if(strPropertyValue.ToUpper() != strActionSetting.ToUpper())
						{
							bIsPositiveMatch = false;
						}
					
					}

					// && binds tighter than ||, so this reads (no match and not negated) or (match
					// and negated); either case vetoes the artifact and stops at the first failing
					// condition row. With no rows the task is always evaluated.
					if(bIsPositiveMatch == false && 
						strNegation.ToUpper() != StringTable.TextAt33598Len14() || 
						bIsPositiveMatch == true && strNegation.ToUpper() == StringTable.TextAt33598Len14())
					{
						retVal = false;
						break;
					}

				}
			}

			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

			return retVal;


		}

		/// <summary>
		/// bool.Parse accepts "true" or "false" in any case with surrounding white space; anything
		/// else, including null or empty text, gives the default.
		/// </summary>
		private bool ParseBoolean(string text)
		{
			return ParseBooleanWithDefault(text, false);
		}

		private bool ParseBooleanWithDefault(string text, bool defaultValue)
		{
			
			bool Value = defaultValue;

			try
			{
				Value = bool.Parse(text);
			}
			catch
			{
				Value = defaultValue;
			}

	
			return Value;
		}

	
		/// <summary>
		/// Returns true when any row of the first table matching the schema, table and internal
		/// column filter has columnName equal, upper-cased, to Text19452Len8. A bad filter or
		/// missing column is logged and yields false.
		/// </summary>
		private bool RowExistsForCondition(DataSet rs, string schemaName, string tableName, 
			string internalColumn, string columnName)
		{		
			bool retVal = false;

			try
			{
			
				DataView dv = new DataView();
				dv.Table = rs.Tables[0];
				dv.AllowDelete = false;
				dv.AllowEdit = false;
				dv.AllowNew = false;
				dv.RowFilter = StringTable.TextAt29982Len36() + schemaName 
					+ StringTable.TextAt4546Len40() + tableName 
					+ StringTable.TextAt3764Len38() + internalColumn 
					+ StringTable.Text1736Len2();
				dv.Sort = StringTable.Text2620Len18();


				foreach(DataRowView row in dv)
				{
					if(row[columnName].ToString().ToUpper() == StringTable.Text19452Len8())
					{
						retVal = true;
					}
				}

			}

			catch(Exception ex)
			{
				ExceptionLogger.PublishCATException(ex);
			}

			return retVal;

		}


		/// <summary>
		/// Resolves tokens in two scopes. Global-scope tokens (TextAt9566Len22) always use global
		/// parameters; table-scope tokens (TextAt8312Len18) use the table's parameters. Without a
		/// table, a table token is reported in a message box and left in place.
		/// </summary>
		private string ReplaceTokenArtifactLineTokens(string TokenizedPath, 
			ADOTable objTable)
		{

			string strLocalTokenizedOutputPath = TokenizedPath;

			string strLookupValue = SearchTokenScope(strLocalTokenizedOutputPath, 
				StringTable.TextAt9566Len22());

			// Each pass replaces every occurrence of the found name, then searches again from the
			// start; the loop ends once no token of that scope is found.
			while(strLookupValue.Length != 0)
			{

				string strReplaceValue = ParamCache.GlobalWizardParams.FindCustomParam(
					strLookupValue);


				strLocalTokenizedOutputPath = strLocalTokenizedOutputPath.Replace(
					StringTable.TextAt9562Len30() + 
					strLookupValue + StringTable.TextAt32470Len8(),
					strReplaceValue);

				strLookupValue = SearchTokenScope(strLocalTokenizedOutputPath, 
					StringTable.TextAt9566Len22());
			}

			if(objTable != null)
			{
				strLookupValue = SearchTokenScope(strLocalTokenizedOutputPath,
					StringTable.TextAt8312Len18());
	
				while(strLookupValue.Length != 0)
				{

					string strReplaceValue = objTable.FindCustomParam(
						strLookupValue);

					strLocalTokenizedOutputPath = strLocalTokenizedOutputPath.Replace(
						StringTable.TextAt8308Len26() + 
						strLookupValue + StringTable.TextAt32470Len8(),
						strReplaceValue);

					strLookupValue = SearchTokenScope(strLocalTokenizedOutputPath, 
						StringTable.TextAt8312Len18());

				}
			}
			else
			{
				strLookupValue = SearchTokenScope(strLocalTokenizedOutputPath,
					StringTable.TextAt8312Len18());

				if(strLookupValue.Length != 0)
				{

					MessageBox.Show(StringTable.TextAt31674Len28() + 
						strLookupValue + 
						StringTable.TextAt31090Len50());

				}
			}

			return strLocalTokenizedOutputPath;

		}

		/// <summary>
		/// Returns the name between the first opening marker (TextAt5706Len4 + scope +
		/// TextAt8330Len4) and the next closing marker. Example: for "xOPENnameCLOSEy", where OPEN
		/// and CLOSE stand for those markers, it returns "name". A missing marker, or an empty
		/// name, gives "", which callers take as nothing found.
		/// </summary>
		private string SearchTokenScope(string SearchName, string Scope)
		{
			string SearchValue = "";

			string ScopeMarker = StringTable.TextAt5706Len4() 
				+ Scope + StringTable.TextAt8330Len4();
			string ClosingMarker = StringTable.TextAt32470Len8();
		

			int intStart = SearchName.IndexOf(ScopeMarker);

			if(intStart != -1)
			{
				intStart = intStart + ScopeMarker.Length;

				int intEnd = SearchName.IndexOf(ClosingMarker,intStart);

				if(intEnd != -1)
				{

					SearchValue = SearchName.Substring(intStart, (intEnd-intStart));


				}
			}

			return SearchValue;

		}


		/// <summary>
		/// Decides by exact lower-cased table name, not by substring. Filter TextAt1160Len4 rejects
		/// the TextAt28866Len24 name; filter TextAt28062Len8 rejects that name and TextAt2574Len14.
		/// Any other filter admits every table.
		/// </summary>
		private bool DerivedIncludeTableExcludeRule(string strFilteredParm, string strTableName)
		{
			bool retVal = true;

			string strFilter = strFilteredParm.ToLower();

			if(strFilter == StringTable.TextAt1160Len4())
			{
				if(strTableName.ToLower() == StringTable.TextAt28866Len24())
				{
					retVal = false;
				}
			}
			else if(strFilter == StringTable.TextAt28062Len8())
			{
				string strLowerTableName = strTableName.ToLower();

				if(strLowerTableName == StringTable.TextAt2574Len14() || 
					strLowerTableName == StringTable.TextAt28866Len24())
				{
					retVal = false;
				}
			}

			return retVal;
		}

		#endregion 

	}

}
