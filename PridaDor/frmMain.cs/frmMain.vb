' Generates the C# source of a Windows Forms MDI startup form from the table list and named
' parameters of the SchemaGenerator it is given. A single method writes the output from top to
' bottom, so the order of the Write and WriteLine calls is exactly the text order of the generated
' file. Each non-excluded table yields a menu field, a menu item, a click handler, a tree node and
' a branch in GetForm, all keyed by the same display name. The FrameworkException,
' FrameworkConfiguration and FrameworkUIPresentation flags each default to false, and each one
' switches blocks on or off at several places that must stay in step.
Imports PelnoBex.SchemaHandler.SchemaHandlerADO

''' <summary>
''' Template exposes GenerateCode as its single entry point and holds no fields, so every piece of
''' state it needs lives in locals for one call.
''' </summary>
Public Class Template
    ''' <summary>
    ''' Writes the whole file through Generator in one pass. Flags are re-read with
    ''' ParametersBooleanWithDefault at each use instead of being cached, and a missing parameter
    ''' counts as false. When changing a feature, change every block under the same test: a member
    ''' declared under a flag but constructed, configured or handled without it, or the reverse,
    ''' produces C# that refers to members that do not exist.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As SchemaGenerator)
Generator.WriteLine("using System;")
Generator.WriteLine("using System.IO;")
Generator.WriteLine("using System.Drawing;")
Generator.WriteLine("using System.Collections;")
Generator.WriteLine("using System.ComponentModel;")
Generator.WriteLine("using System.Windows.Forms;")
Generator.WriteLine("using System.Configuration;")
Generator.WriteLine("using System.Reflection;")
Generator.WriteLine("using Microsoft.Win32;")
Generator.WriteLine("using System.Data;")
' The namespace line is built from three writes, and the Namespace parameter goes in as written,
' so it must already be a valid C# namespace name.
Generator.Write("namespace ")
Generator.Write(Generator.Parameters("Namespace"))
Generator.WriteLine("")
Generator.WriteLine("{")
Generator.WriteLine(vbTab & "/// <summary>")
Generator.WriteLine(vbTab & "/// Class to implement the main startup form of the application.")
Generator.WriteLine(vbTab & "/// </summary>")
' The class is emitted as partial, which the language allows other source files to extend. When
' their flags are on, ExceptionManager, UIPManager and CustomController must resolve from this
' namespace and the using list above.
Generator.WriteLine(vbTab & "public partial class frmMain : System.Windows.Forms.Form")
Generator.WriteLine(vbTab & "{")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Array list of open windows")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
' The FrameworkUIPresentation click handlers read this public list and close each form in it
' before starting a task. Nothing in the generated class adds to it, so its contents come from
' code that uses the form.
Generator.WriteLine(vbTab & vbTab & "public ArrayList arlWindows = new ArrayList();")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.Label lblTitleGraphic;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.PictureBox pctHeader;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MainMenu mainMenu1;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuFile;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuScreens;")
' Each optional menu field is declared under the same flag test that later constructs, lists,
' configures and wires it. The declaration and every later use must agree, or the output will not
' compile.
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuExceptionManagement;")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuConfigurationManagement;")
End If
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuDatabaseListings;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuTables;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuViews;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuExit;")
' objTable is reused as the loop variable for every table pass below. Each pass walks
' Generator.Tables in the same order, which keeps field declarations, AddRange lists, Index values
' and handler methods aligned.
Dim objTable As PelnoBex.SchemaHandler.SchemaHandlerADO.ADOTable
' Every non-excluded table gets a field named menu plus its PascalCaseName, views included.
' PascalCaseName "OrderLine", for example, gives menuOrderLine. Two non-excluded tables with the
' same PascalCaseName would therefore produce duplicate field and handler names.
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
Generator.Write(vbTab & vbTab & "private System.Windows.Forms.MenuItem menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine(";")
	End If
Next
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.MenuItem menuWindow;")
Generator.WriteLine(vbTab & vbTab & "private System.Windows.Forms.TreeView tvwMenu;")
Generator.WriteLine(vbTab & vbTab & "private Panel HeaderPanel;")
Generator.WriteLine(vbTab & vbTab & "private TabControl FilesTab;")
Generator.WriteLine(vbTab & vbTab & "private Splitter splitter1;")
' components is the container that mainMenu1 is built with, and the emitted Dispose releases it.
Generator.WriteLine(vbTab & vbTab & "private IContainer components;")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// CONSTRUCTOR")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
' The emitted constructor wraps InitializeComponent in try/catch. A failure while building
' controls, such as an unreadable header image, is reported in a message box, and the constructor
' still returns a partly built form to Application.Run.
Generator.WriteLine(vbTab & vbTab & "public frmMain()")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "//")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "// Required for Windows Form Designer support")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "//")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "InitializeComponent();")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' All generated catch blocks follow this pattern. With FrameworkException on, the exception goes
' to ExceptionManager.Publish and the box shows only a fixed notice. With it off, the box shows
' exception.Message directly.
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Clean up any resources being used.")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""disposing"">true if disposing, false otherwise</param>")
' The emitted Dispose releases the components container only when disposing is true, then calls
' base.Dispose for either value. A throw from either step is caught and reported like the other
' handlers.
Generator.WriteLine(vbTab & vbTab & "protected override void Dispose( bool disposing )")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if( disposing )")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "if (components != null) ")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "components.Dispose();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "base.Dispose( disposing );")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "#region Windows Form Designer generated code")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// The main entry point for the application.")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
' STAThread gives the Windows Forms message loop the single-threaded apartment it needs. Main runs
' frmMain through Application.Run and reports anything that escapes the loop with the same catch
' pattern.
Generator.WriteLine(vbTab & vbTab & "[STAThread]")
Generator.WriteLine(vbTab & vbTab & "static void Main() ")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Application.Run(new frmMain());")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Required method for Designer support - do not modify")
Generator.WriteLine(vbTab & vbTab & "/// the contents of this method with the code editor.")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "private void InitializeComponent()")
Generator.WriteLine(vbTab & vbTab & "{")
' The container is created before the menu because mainMenu1 is constructed with this.components,
' which ties the menu's lifetime to the container that Dispose releases.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.components = new System.ComponentModel.Container();")
Generator.WriteLine(vbTab & vbTab & vbTab & "System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmMain));")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic = new System.Windows.Forms.Label();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader = new System.Windows.Forms.PictureBox();")
' Every field declared above is constructed in this block before any property is set, because the
' AddRange calls further down read several menu fields at once.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.mainMenu1 = new System.Windows.Forms.MainMenu(this.components);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuFile = new System.Windows.Forms.MenuItem();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit = new System.Windows.Forms.MenuItem();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens = new System.Windows.Forms.MenuItem();")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement = new System.Windows.Forms.MenuItem();")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuConfigurationManagement = new System.Windows.Forms.MenuItem();")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuDatabaseListings = new System.Windows.Forms.MenuItem();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuTables= new System.Windows.Forms.MenuItem();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuViews= new System.Windows.Forms.MenuItem();")
' This loop mirrors the declaration loop with the same IsExcluded filter. A field that was
' declared but not constructed would still be null when AddRange or the Index and Text assignments
' reach it.
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine(" = new System.Windows.Forms.MenuItem();")
	End If
Next
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow = new System.Windows.Forms.MenuItem();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu = new System.Windows.Forms.TreeView();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab = new System.Windows.Forms.TabControl();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel = new System.Windows.Forms.Panel();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1 = new System.Windows.Forms.Splitter();")
' BeginInit on the picture box and SuspendLayout on the panel and the form hold back layout while
' properties are set. The matching EndInit and ResumeLayout calls at the end of
' InitializeComponent must stay paired with these.
Generator.WriteLine(vbTab & vbTab & vbTab & "((System.ComponentModel.ISupportInitialize)(this.pctHeader)).BeginInit();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.SuspendLayout();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.SuspendLayout();")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// pctHeader")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) ")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "| System.Windows.Forms.AnchorStyles.Right)));")
' The emitted path is LocalDirectory, then images, then
' header<WinHeaderStyle>-<WinHeaderColorScheme>-right.gif. For example, style "2" and scheme
' "Blue" give header2-Blue-right.gif in the images folder. LocalDirectory is placed inside a
' verbatim @ literal, so backslashes in it need no escaping. The file is read while the form is
' built, so a missing image throws inside InitializeComponent.
Generator.Write(vbTab & vbTab & vbTab & "this.pctHeader.Image = System.Drawing.Image.FromFile(Path.Combine(Path.Combine(@""")
Generator.Write(Generator.Parameters("LocalDirectory"))
Generator.Write(""", ""images""), ""header")
Generator.Write(Generator.Parameters("WinHeaderStyle"))
Generator.Write("-")
Generator.Write(Generator.Parameters("WinHeaderColorScheme"))
Generator.WriteLine("-right.gif""));")
' pctHeader starts at x = 520, where the 520-pixel-wide title label ends. It is anchored left and
' right with StretchImage, so the right-hand header image stretches as the form widens while the
' label keeps the left part.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.Location = new System.Drawing.Point(520, 0);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.Name = ""pctHeader"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.Size = new System.Drawing.Size(1024, 30);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.TabIndex = 28;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.pctHeader.TabStop = false;")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "#region Menu Items")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// mainMenu1")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' The top-level order File, Screens, Window must match the Index values 0, 1 and 2 assigned to
' those items below.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.mainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {")
Generator.WriteLine("            this.menuFile,")
Generator.WriteLine("            this.menuScreens,")
Generator.WriteLine("            this.menuWindow});")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuFile")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuFile.Index = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuFile.Text = ""File"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuFile.MergeType = System.Windows.Forms.MenuMerge.MergeItems;")
' Exit is the only child of File, so its own Index is 0.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuFile.MenuItems.Add(menuExit);")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuExit")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit.Index = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit.MergeOrder = 7;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit.MergeType = System.Windows.Forms.MenuMerge.MergeItems;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit.Text = ""Exit"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExit.Click += new System.EventHandler(this.menuExit_Click);")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuScreens")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens.Index = 1;")
' The children of Screens are written as one array initializer. Any optional items come first,
' each ending with a comma, and menuDatabaseListings closes the array without one. With both flags
' off, the array holds only menuDatabaseListings.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "   this.menuExceptionManagement,")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "   this.menuConfigurationManagement,")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "   this.menuDatabaseListings});")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens.MergeOrder = 8;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens.MergeType = System.Windows.Forms.MenuMerge.MergeItems;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuScreens.Text = ""Screens"";")
' intCount holds the position the next Screens child takes in the AddRange above. Each optional
' item takes the next Index, and Database Listings takes what is left. With both flags on, the
' indices are 0, 1 and 2. With only FrameworkConfiguration on, Configuration Management gets 0 and
' Database Listings 1. With neither, Database Listings gets 0.
Dim intCount As Integer = 0
Generator.WriteLine(vbTab & vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuExceptionManagement")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' The Index value is spliced in as text with CStr, so the emitted line reads, for example,
' this.menuExceptionManagement.Index = 0;.
Generator.Write(vbTab & vbTab & vbTab & "this.menuExceptionManagement.Index = ")
Generator.Write(CStr(intCount))
Generator.WriteLine(";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement.Text = ""Test Exception Management"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement.MergeOrder = 9;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement.MergeType = System.Windows.Forms.MenuMerge.MergeItems;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement.Click += new System.EventHandler(this.menuExceptionManagement_Click);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuExceptionManagement.Enabled = true;")
intCount += 1
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuConfigurationManagement")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.Write(vbTab & vbTab & vbTab & "this.menuConfigurationManagement.Index = ")
Generator.Write(CStr(intCount))
Generator.WriteLine(";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuConfigurationManagement.Text = ""Test Configuration Management"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuConfigurationManagement.Click += new System.EventHandler(this.menuConfigurationManagement_Click);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuConfigurationManagement.Enabled = true;")
intCount += 1
End If
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuDatabaseListings")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' By this point intCount equals the number of optional items emitted, which is exactly the slot
' menuDatabaseListings occupies at the end of the Screens array.
Generator.Write(vbTab & vbTab & vbTab & "this.menuDatabaseListings.Index = ")
Generator.Write(CStr(intCount))
Generator.WriteLine(";")
' Database Listings has exactly two children, Tables then Views, matching the fixed Index values 0
' and 1 set on them below.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuDatabaseListings.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "this.menuTables")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & ", this.menuViews});")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuDatabaseListings.Text = ""Database Listings"";")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuTables")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuTables.Index = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuTables.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {")
' strDelimiter starts empty and becomes ", " after the first table is written, so every entry
' except the first gets a leading comma. Tables with PascalCaseName A and B produce the line
' "this.menuA" and then ", this.menuB". With no qualifying table the array is empty, which is
' still valid C#.
Dim strDelimiter As String = ""
For Each objTable In Generator.Tables
	' Only entries whose TableType equals TABLE go under Tables. Views are collected separately
	' below with the same loop order.
	If objTable.TableType = "TABLE" AndAlso Not objTable.IsExcluded Then
Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab)
Generator.Write(strDelimiter)
Generator.Write("this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("")
strDelimiter = ", "
	End If
Next
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "});")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuTables.Text = ""Tables"";")
' Views are counted before anything is written for menuViews. The count decides whether its
' AddRange is emitted at all and whether the Views item is emitted disabled.
Dim intViews As Integer = 0
For Each objTable In Generator.Tables
	If objTable.TableType = "VIEW" AndAlso Not objTable.IsExcluded Then
intViews += 1
	End If
Next
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuViews")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuViews.Index = 1;")
If intViews > 0 Then
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuViews.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {")
' The reset is needed because strDelimiter still holds ", " from the tables list. Without it, the
' first view would be written with a leading comma and the initializer would not compile.
strDelimiter = ""
For Each objTable In Generator.Tables
	If objTable.TableType = "VIEW" AndAlso Not objTable.IsExcluded Then
Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab)
Generator.Write(strDelimiter)
Generator.Write("this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("")
strDelimiter = ", "
	End If
Next
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "});")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuViews.Text = ""Views"";")
Dim intIndex As Integer
' With no views, menuViews gets no children and is emitted disabled. Otherwise each view's menu
' item is configured in the loop below.
If intViews = 0 Then
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuViews.Enabled = false;")
Else
' intIndex counts only qualifying views, in the same loop order as the AddRange above, so each
' view's Index equals its position in menuViews. If Generator.Tables holds view V1, then a table,
' then view V2, V1 gets 0 and V2 gets 1.
intIndex = 0
For Each objTable In Generator.Tables
	If objTable.TableType = "VIEW" AndAlso Not objTable.IsExcluded Then
' The display name is the table's Description parameter, looked up by connection, schema and table
' name, with TableName as the fallback. It is passed through EscapedCS before going between
' quotes. The same expression recurs in the click handlers, PopulateMenu and GetForm. All of them
' must produce identical text, because the generated code matches node tags, form tags and GetForm
' branches by string equality.
Dim strDisplayName As String = Generator.EscapedCS(Generator.ParametersWithDefault(objTable.ConnectionName, objTable.Schema, objTable.TableName, "Description", objTable.TableName))
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.Write(vbTab & vbTab & vbTab & "// menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.Write(".Index = ")
Generator.Write(CStr(intIndex))
Generator.WriteLine(";")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.Write(".Text = """)
' The menu caption uses the display name, so a Description parameter changes what the user sees as
' well as the key the form lookup uses.
Generator.Write(strDisplayName)
Generator.WriteLine(""";")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
' The handler name menu<PascalCaseName>Click must match the method emitted by the handler loop
' further down. That loop walks the same tables, but it writes a handler for every non-excluded
' entry, not just views.
Generator.Write(".Click += new System.EventHandler(this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("Click);")
intIndex += 1
	End If
Next
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "")
' intIndex restarts at 0 for tables, so their Index values run 0, 1, 2 and so on within
' menuTables, however many views were numbered above.
intIndex = 0
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
	' Menu items are configured only for TABLE here and for VIEW above. A non-excluded entry of
	' any other type still has its field, construction and click handler, but no Index, Text or
	' parent menu.
	If objTable.TableType = "TABLE" Then
Dim strDisplayName As String = Generator.EscapedCS(Generator.ParametersWithDefault(objTable.ConnectionName, objTable.Schema, objTable.TableName, "Description", objTable.TableName))
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.Write(vbTab & vbTab & vbTab & "// menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.Write(".Index = ")
Generator.Write(CStr(intIndex))
Generator.WriteLine(";")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.Write(".Text = """)
Generator.Write(strDisplayName)
Generator.WriteLine(""";")
Generator.Write(vbTab & vbTab & vbTab & "this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.Write(".Click += new System.EventHandler(this.menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("Click);")
intIndex += 1
	End If
	End If
Next
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// menuWindow")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' menuWindow takes Index 2, after File and Screens. MdiList makes Windows Forms append the list of
' open MDI children to this menu.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow.Index = 2;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow.MdiList = true;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow.MergeOrder = 20;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow.MergeType = System.Windows.Forms.MenuMerge.MergeItems;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.menuWindow.Text = ""&Window"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "#endregion")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// lblTitleGraphic")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' The emitted Font call splices three parameters into code: WinHeaderFontName inside quotes,
' WinHeaderFontSize followed by F to form a float literal, and WinHeaderFontStyle as a FontStyle
' member name. Size 14 and style Bold, for example, give 14F and FontStyle.Bold. A non-numeric
' size or an unknown style name makes the output fail to compile.
Generator.Write(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Font = new System.Drawing.Font(""")
Generator.Write(Generator.Parameters("WinHeaderFontName"))
Generator.Write(""", ")
Generator.Write(Generator.Parameters("WinHeaderFontSize"))
Generator.Write("F, System.Drawing.FontStyle.")
Generator.Write(Generator.Parameters("WinHeaderFontStyle"))
Generator.WriteLine(", System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));")
' The left-hand image uses the same folder and naming scheme as the right-hand picture, ending in
' -left.gif instead, so both files must exist for each style and colour scheme pair.
Generator.Write(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Image = System.Drawing.Image.FromFile(Path.Combine(Path.Combine(@""")
Generator.Write(Generator.Parameters("LocalDirectory"))
Generator.Write(""", ""images""), ""header")
Generator.Write(Generator.Parameters("WinHeaderStyle"))
Generator.Write("-")
Generator.Write(Generator.Parameters("WinHeaderColorScheme"))
Generator.WriteLine("-left.gif""));")
' The label fills the first 520 by 30 pixels of the header, matching the x = 520 at which
' pctHeader begins.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Location = new System.Drawing.Point(0, 0);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Name = ""lblTitleGraphic"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Size = new System.Drawing.Size(520, 30);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic.TabIndex = 29;")
Generator.Write(vbTab & vbTab & vbTab & "this.lblTitleGraphic.Text = """)
' Both the header label text and the form caption below show the NameSpace parameter.
Generator.Write(Generator.Parameters("NameSpace"))
Generator.WriteLine(""";")
' WinHeaderFontColor is written as a SystemColors property name. For example, ControlText yields
' SystemColors.ControlText.
Generator.Write(vbTab & vbTab & vbTab & "this.lblTitleGraphic.ForeColor = System.Drawing.SystemColors.")
Generator.Write(Generator.Parameters("WinHeaderFontColor"))
Generator.WriteLine(";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.lblTitleGraphic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// tvwMenu")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' tvwMenu fills the left edge below the header and tab strip. Its AfterSelect handler is the one
' place where forms are opened; the menu handlers reach it by selecting nodes.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.Dock = System.Windows.Forms.DockStyle.Left;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.Location = new System.Drawing.Point(0, 65);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.Name = ""tvwMenu"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.Size = new System.Drawing.Size(162, 430);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.TabIndex = 31;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.tvwMenu.AfterSelect += new System.Windows.Forms.TreeViewEventHandler(this.tvwMenu_AfterSelect);")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// FilesTab")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' FilesTab serves only as a strip of tabs, one per open child form. Its pages hold no controls,
' and LoadForm sets each page's Tag to the form it stands for.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.Dock = System.Windows.Forms.DockStyle.Top;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.Location = new System.Drawing.Point(0, 33);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.Name = ""FilesTab"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.SelectedIndex = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.Size = new System.Drawing.Size(692, 32);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.TabIndex = 2;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.SelectedIndexChanged += new System.EventHandler(this.FilesTab_SelectedIndexChanged);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.FilesTab.DoubleClick += new System.EventHandler(this.FilesTab_DoubleClick);")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// HeaderPanel")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' HeaderPanel groups the title label and the header picture so that both dock to the top as a
' single 33-pixel band.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.AutoSize = true;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Controls.Add(this.lblTitleGraphic);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Controls.Add(this.pctHeader);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Location = new System.Drawing.Point(0, 0);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Name = ""HeaderPanel"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.Size = new System.Drawing.Size(692, 33);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.TabIndex = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
Generator.WriteLine(vbTab & vbTab & vbTab & "// splitter1")
Generator.WriteLine(vbTab & vbTab & vbTab & "// ")
' The splitter sits at x = 162, the tree's width, and is 3 pixels wide. Moving it resizes the
' tree, and its SplitterMoved handler refits the open children.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.Location = new System.Drawing.Point(162, 65);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.MinSize = 3;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.Name = ""splitter1"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.Size = new System.Drawing.Size(3, 430);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.TabIndex = 40;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.TabStop = false;" & vbTab & vbTab & vbTab)
Generator.WriteLine(vbTab & vbTab & vbTab & "this.splitter1.SplitterMoved += new System.Windows.Forms.SplitterEventHandler(this.splitter1_SplitterMoved);")
Generator.WriteLine(vbTab & vbTab & vbTab & "//")
Generator.WriteLine(vbTab & vbTab & vbTab & "// frmMain")
Generator.WriteLine(vbTab & vbTab & vbTab & "//")
' The layout numbers fit together: header 33 plus tab strip 32 puts the tree and splitter at y =
' 65, and the 495-pixel client height minus 65 gives their height of 430.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.ClientSize = new System.Drawing.Size(692, 495);")
' Controls are added in reverse of the docking order, because Windows Forms docks the control with
' the highest index first. HeaderPanel takes the top, FilesTab the strip beneath it, tvwMenu the
' left side, and splitter1 the edge next to the tree. Reordering these calls changes which control
' claims which edge.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Controls.Add(this.splitter1);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Controls.Add(this.tvwMenu);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Controls.Add(this.FilesTab);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Controls.Add(this.HeaderPanel);")
' IsMdiContainer adds an MdiClient to the form's controls. FitWindow locates that client to size
' children, and the children fill the space the docked controls leave.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.IsMdiContainer = true;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Menu = this.mainMenu1;")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Name = ""frmMain"";")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;")
Generator.Write(vbTab & vbTab & vbTab & "this.Text = """)
Generator.Write(Generator.Parameters("NameSpace"))
Generator.WriteLine(""";")
' The Resize, MdiChildActivate and Load handlers wired here are emitted further down, so their
' method names must match exactly.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Resize += new System.EventHandler(this.frmMain_Resize);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.MdiChildActivate += new System.EventHandler(this.frmMain_MdiChildActivate);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.Load += new System.EventHandler(this.frmMain_Load);")
Generator.WriteLine(vbTab & vbTab & vbTab & "((System.ComponentModel.ISupportInitialize)(this.pctHeader)).EndInit();")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.HeaderPanel.ResumeLayout(false);")
' Layout is resumed without an immediate pass, and PerformLayout then runs one pass after all
' controls and docking settings are in place.
Generator.WriteLine(vbTab & vbTab & vbTab & "this.ResumeLayout(false);")
Generator.WriteLine(vbTab & vbTab & vbTab & "this.PerformLayout();" & vbTab & vbTab)
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "#endregion")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Event handler for the form's load event")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">The sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.WriteLine(vbTab & vbTab & "private void frmMain_Load(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "// Load the installation path")
' BringToFront keeps the title label drawn above the picture box inside HeaderPanel. PopulateMenu
' then builds the tree the menu handlers search. With FrameworkUIPresentation on,
' CustomController.fMain is assigned this form only after the tree exists.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "this.lblTitleGraphic.BringToFront();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "//this.tvwMenu.Top = pctHeader.Height;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "//this.tvwMenu.Height = this.ClientRectangle.Height-pctHeader.Height;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "PopulateMenu();")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "CustomController.fMain = this;")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
' Each menu Click wired in InitializeComponent needs a method in this region under the same
' conditions. Otherwise the += lines refer to methods that were never emitted.
Generator.WriteLine(vbTab & vbTab & "#region Menu Event Handlers")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Exception manager menu click event handler")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.WriteLine(vbTab & vbTab & "private void menuExceptionManagement_Click(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
' With FrameworkUIPresentation on, the handler first closes each form in arlWindows. A failure on
' one form is ignored so the rest still close. The handler then starts the named task through
' UIPManager.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""NavExceptionManagement"");")
End If
' Selecting the node, instead of opening the form directly, routes the click through
' tvwMenu_AfterSelect, so the menu and the tree open forms by one path. The string passed to
' FindNode must equal the Tag set in PopulateMenu. If no node matches, nothing is selected and no
' form opens.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "TreeNode tn = FindNode(""Exception Management"", tvwMenu.Nodes);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (tn != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.SelectedNode = tn;")
' Setting SelectedNode raises AfterSelect, which loads the form. Select then moves keyboard focus
' to the tree so the highlighted node is visible as the current one.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.Select();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' This catch needs no flag test, because the whole handler is emitted only under
' FrameworkException.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
End If
Generator.WriteLine(vbTab & vbTab & "")
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Configuration manager menu click event handler")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
' This handler follows the same select-the-node path as the exception one. Its literal
' "Configuration Management" must match the tag set in PopulateMenu and the test in GetForm.
Generator.WriteLine(vbTab & vbTab & "private void menuConfigurationManagement_Click(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""NavConfigurationManagement"");")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "TreeNode tn = FindNode(""Configuration Management"", tvwMenu.Nodes);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (tn != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.SelectedNode = tn;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.Select();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
End If
' One handler is emitted per non-excluded table, in the same order and with the same filter as the
' field declarations, so every Click += in InitializeComponent has a method to bind to.
' PascalCaseName "Customer", for example, gives menuCustomerClick and, under
' FrameworkUIPresentation, the task name NavCustomerList.
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
Dim strDisplayName As String = Generator.EscapedCS(Generator.ParametersWithDefault(objTable.ConnectionName, objTable.Schema, objTable.TableName, "Description", objTable.TableName))
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.Write(vbTab & vbTab & "/// ")
' The doc comment uses the raw TableName. Only the display name is escaped, because only it lands
' inside a string literal.
Generator.Write(objTable.TableName)
Generator.WriteLine(" Menu click event handler")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.Write(vbTab & vbTab & "private void menu")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("Click(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
' The task name is Nav followed by PascalCaseName and List, and the quotes around it are doubled
' in the VB literal so the output contains ordinary C# quotes.
Generator.Write(vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""Nav")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("List"");")
End If
' The search key is the escaped display name, the same text PopulateMenu puts in each leaf's Tag,
' so this lookup finds that table's node.
Generator.Write(vbTab & vbTab & vbTab & vbTab & "TreeNode tn = FindNode(""")
Generator.Write(strDisplayName)
Generator.WriteLine(""", tvwMenu.Nodes);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (tn != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.SelectedNode = tn;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "tvwMenu.Select();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
	End If
Next
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Exit menu click event handler")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.WriteLine(vbTab & vbTab & "private void menuExit_Click(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
' Application.Exit closes all forms and ends the message loop that Main started with
' Application.Run.
Generator.WriteLine(vbTab & vbTab & vbTab & "Application.Exit();")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "#endregion")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Fires after a new tree node is selected")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.WriteLine(vbTab & vbTab & "private void tvwMenu_AfterSelect(object sender, System.Windows.Forms.TreeViewEventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
' Only nodes with a Tag open forms. The Screens, Tables and Views group nodes are built with text
' only, so selecting them does nothing.
Generator.WriteLine(vbTab & vbTab & vbTab & "if (e.Node != null && e.Node.Tag != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "LoadForm(e.Node.Tag.ToString(), true);")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Populate the tree view")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "private void PopulateMenu()")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' PopulateMenu builds a three-level tree: Screens at the root, the optional management nodes and
' the Tables and Views groups beneath it, and one leaf per non-excluded table. Each leaf's Text
' and Tag both hold the display name. The Tag is what AfterSelect hands to LoadForm and what
' FindNode and GetForm compare against.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "TreeNode tn, tnMain, tnTables, tnViews;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain = new TreeNode(""Screens"");")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "TreeNode tnExceptionManagement = new TreeNode();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnExceptionManagement.Text = ""Exception Management"";")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnExceptionManagement.Tag = ""Exception Management"";")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "TreeNode tnConfigurationManagement = new TreeNode();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnConfigurationManagement.Text = ""Configuration Management"";")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnConfigurationManagement.Tag = ""Configuration Management"";")
End If
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnViews = new TreeNode(""Views"");")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnTables = new TreeNode(""Tables"");")
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
Dim strDisplayName As String = Generator.EscapedCS(Generator.ParametersWithDefault(objTable.ConnectionName, objTable.Schema, objTable.TableName, "Description", objTable.TableName))
' tn is reused for each leaf, but every iteration assigns it a fresh TreeNode, so each table gets
' its own node.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tn = new System.Windows.Forms.TreeNode();")
Generator.Write(vbTab & vbTab & vbTab & vbTab & "tn.Text = """)
Generator.Write(strDisplayName)
Generator.WriteLine(""";")
Generator.Write(vbTab & vbTab & vbTab & vbTab & "tn.Tag = """)
Generator.Write(strDisplayName)
Generator.WriteLine(""";")
' Any TableType other than TABLE is placed under Views here, whereas the Views menu lists only
' TableType VIEW.
If objTable.TableType = "TABLE" Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnTables.Nodes.Add(tn);")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnViews.Nodes.Add(tn);")
End If
	End If
Next
' The children of Screens come in the order Exception Management, Configuration Management,
' Tables, Views, and any node whose flag is off is skipped.
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain.Nodes.Add(tnExceptionManagement);")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain.Nodes.Add(tnConfigurationManagement);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain.Nodes.Add(tnTables);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain.Nodes.Add(tnViews);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnMain.Expand();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnTables.Expand();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tnViews.Expand();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "")
' The root is added only after the whole subtree is built and expanded, so the tree view receives
' it in one addition.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "tvwMenu.Nodes.Add(tnMain);")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception exception)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Exception ex = new Exception(exception.Message);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "ExceptionManager.Publish(exception);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated. Please view the details via the output method you selected running PelnoBex."");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(""Exception generated: "" + exception.Message);")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Event fires when the form is resized")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender"">Sender of the event</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e"">Event arguments</param>")
Generator.WriteLine(vbTab & vbTab & "private void frmMain_Resize(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
' Every open child is refitted on resize, because each was sized to the MdiClient's previous
' client rectangle and would otherwise keep its old size.
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (Form frm in MdiChildren)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "FitWindow(frm);")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Splitter resizing client area causes open windows to get resized")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""sender""></param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""e""></param>")
' Moving the splitter changes the MdiClient's width just as resizing the form does, so the same
' refit loop runs here.
Generator.WriteLine(vbTab & vbTab & "private void splitter1_SplitterMoved(object sender, SplitterEventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (Form frm in MdiChildren)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "FitWindow(frm);")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Finds a node in the tree")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""strNodeTag"">Node tag to find</param>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""nds"">Tree nodes to search</param>")
Generator.WriteLine(vbTab & vbTab & "/// <returns>The tree node found or null if not found</returns>")
Generator.WriteLine(vbTab & vbTab & "private TreeNode FindNode(string strNodeTag, TreeNodeCollection nds)")
Generator.WriteLine(vbTab & vbTab & "{")
' FindNode searches depth first, testing each node before its children and returning the first
' match in that order, so with duplicate display names the earlier node wins. A node without a Tag
' never matches, but its children are still searched. Searching for "Orders" visits Screens, then
' each management node, then Tables and its leaves, then Views and its leaves.
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (TreeNode nd in nds)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (nd != null && nd.Tag != null && nd.Tag.ToString() == strNodeTag)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "return nd;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "else")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TreeNode tn = FindNode(strNodeTag, nd.Nodes);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "if (tn != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "return tn;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "return null;")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "private void FilesTab_SelectedIndexChanged(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "if (FilesTab.SelectedTab != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' The cast relies on LoadForm setting every page's Tag to its form. A minimized form is restored
' to Normal before being activated and brought to the front.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Form selectedChildForm = (Form)FilesTab.SelectedTab.Tag;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (selectedChildForm.WindowState == FormWindowState.Minimized)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "selectedChildForm.WindowState = FormWindowState.Normal;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "selectedChildForm.Activate();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "selectedChildForm.BringToFront();")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "private void FilesTab_DoubleClick(object sender, System.EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "// close the file on double click")
Generator.WriteLine(vbTab & vbTab & vbTab & "if (FilesTab.SelectedTab != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "Form selectedChildForm = (Form)FilesTab.SelectedTab.Tag;")
' Closing the form does not remove its tab here. The tab goes away only when ChildClosing is
' called with that form.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "selectedChildForm.Close();")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "public void ChildClosing(Form childForm)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "// close the appropriate tab")
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (TabPage pg in FilesTab.TabPages)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' Matching is by reference, so only the tab whose Tag is this exact form instance is removed. The
' break stops after that one, so the loop does not continue over the changed collection.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (pg.Tag == childForm)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "FilesTab.TabPages.Remove(pg);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "break;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "public Form FindFormByFormName(string FormName)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (Form childForm in this.MdiChildren)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' Children are matched by their Tag, which LoadForm sets to the FormName they were opened with. A
' second request for the same name therefore reuses the open form instead of creating another.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (childForm is Form && ((Form)childForm).Tag.ToString() == FormName)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "return (Form)childForm;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "return null;")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "public void LoadForm(string FormName, bool SetFocusAfterLoad)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' The wait cursor is set first and restored in finally, so it returns to the default whether the
' form opens, already exists, or loading throws. An empty FormName changes nothing else.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "this.Cursor = Cursors.WaitCursor;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (FormName.Length != 0)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "Form existingForm = FindFormByFormName(FormName);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "if (existingForm != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "existingForm.Activate();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "existingForm.BringToFront();")
' An already-open child is brought forward and refitted whatever SetFocusAfterLoad says, since the
' request came from selecting it.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FitWindow(existingForm);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "else")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
' GetForm returns null for names with no branch and for every FrameworkUIPresentation branch. In
' that case no tab is added and nothing is shown here.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Form frm = GetForm(FormName);")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if (frm != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
' MdiParent and Tag are set, and the tab is added, before Show. Show activates the child and
' raises MdiChildActivate, which then finds the tab to select. The tab and the form point at each
' other: the page's Tag is the form, and the form's Tag is the name.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.MdiParent = this;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Tag = FormName;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "TabPage pg = new TabPage(FormName);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "pg.Tag = frm;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FilesTab.TabPages.Add(pg);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Show();")
' With SetFocusAfterLoad false, the form is shown but not activated or fitted to the client area.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if (SetFocusAfterLoad)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Activate();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.BringToFront();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FitWindow(frm);")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "catch (Exception ex)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' The message puts the form name on the first line and the exception text on a tab-indented second
' line, with an error icon and a single OK button.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "MessageBox.Show(string.Format(""Error loading form: {0}\n\t{1}"", FormName, ex.Message), ""Error"", MessageBoxButtons.OK, MessageBoxIcon.Error);")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "finally")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "this.Cursor = Cursors.Default;")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "public Form GetForm(string FormName)")
Generator.WriteLine(vbTab & vbTab & "{")
' GetForm emits one independent if per table instead of an else-if chain, so every test runs. If
' two tables share a display name, both branches run and the later table's form is returned.
Generator.WriteLine(vbTab & vbTab & vbTab & "Form frm = null;")
For Each objTable In Generator.Tables
	If Not objTable.IsExcluded Then
Dim strDisplayName As String = Generator.EscapedCS(Generator.ParametersWithDefault(objTable.ConnectionName, objTable.Schema, objTable.TableName, "Description", objTable.TableName))
Generator.Write(vbTab & vbTab & vbTab & vbTab & "if (FormName == """)
Generator.Write(strDisplayName)
Generator.WriteLine(""")")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
' Under FrameworkUIPresentation, the branch starts a UIPManager task named Nav<PascalCaseName>List
' and leaves frm null, and the window-closing loop is written only as comment lines. Without the
' flag it constructs frm<PascalCaseName>List, so PascalCaseName "Invoice" needs a class
' frmInvoiceList.
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""Nav")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("List"");")
Else
Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & "frm = new frm")
Generator.Write(objTable.PascalCaseName)
Generator.WriteLine("List();")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
	End If
Next
' The literal "Exception Management" must equal the tag set in PopulateMenu, because AfterSelect
' passes that tag here as FormName.
If Generator.ParametersBooleanWithDefault("FrameworkException", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (FormName == ""Exception Management"")")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""NavExceptionManagement"");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "frm = new frmExceptionManagement();")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
End If
If Generator.ParametersBooleanWithDefault("FrameworkConfiguration", False) Then
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "if (FormName == ""Configuration Management"")")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
If Generator.ParametersBooleanWithDefault("FrameworkUIPresentation", False) Then
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "for (int i=0; i<arlWindows.Count; i++)")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "try")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "((System.Windows.Forms.Form)arlWindows[i]).Close();")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "catch {}")
Generator.WriteLine("//" & vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "UIPManager.StartTask(""NavConfigurationManagement"");")
Else
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "frm = new frmConfigurationManagement();")
End If
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
End If
' frm is still null when no branch matched, which tells LoadForm to add nothing.
Generator.WriteLine(vbTab & vbTab & vbTab & "return frm;")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & "private void frmMain_MdiChildActivate(object sender, EventArgs e)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "// hide the parent's menu if there's an active MDI child")
' Every top-level item of mainMenu1 is hidden while any child is active and shown again once none
' is active. MenuVisible is true only when ActiveMdiChild is null.
Generator.WriteLine(vbTab & vbTab & vbTab & "bool MenuVisible = this.ActiveMdiChild == null;")
Generator.WriteLine(vbTab & vbTab & vbTab & "foreach (MenuItem mnuItm in this.mainMenu1.MenuItems)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "mnuItm.Visible = MenuVisible;")
Generator.WriteLine("")
Generator.WriteLine(vbTab & vbTab & vbTab & "if (this.ActiveMdiChild != null)")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "// activate the appropriate tab")
' Selecting the active child's tab keeps the strip in step with activation from any source, such
' as the Window menu. When the tab actually changes, this raises FilesTab_SelectedIndexChanged,
' which activates the same form again.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "foreach (TabPage pg in FilesTab.TabPages)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "if (pg.Tag == this.ActiveMdiChild)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FilesTab.SelectedTab = pg;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "break;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & "")
Generator.WriteLine(vbTab & vbTab & "/// <summary>")
Generator.WriteLine(vbTab & vbTab & "/// Fits specified form into available space")
Generator.WriteLine(vbTab & vbTab & "/// </summary>")
Generator.WriteLine(vbTab & vbTab & "/// <param name=""frm""></param>")
Generator.WriteLine(vbTab & vbTab & "public void FitWindow(Form frm)")
Generator.WriteLine(vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & "try")
Generator.WriteLine(vbTab & vbTab & vbTab & "{")
' FitWindow finds the MdiClient that IsMdiContainer created by scanning the form's controls. It
' sizes the child to the client's inner rectangle and moves it to the top-left corner, so the
' child covers the space left by the header, tabs and tree.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "foreach (Control ctrl in this.Controls)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "if (ctrl is MdiClient)")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "{")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Size = ctrl.ClientRectangle.Size;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Left = 0;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Top = 0;")
' Application.DoEvents processes pending messages before the size is read and applied a second
' time. This picks up any change the first resize caused in the client rectangle.
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Application.DoEvents();")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "frm.Size = ctrl.ClientRectangle.Size;")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "}")
Generator.WriteLine(vbTab & vbTab & vbTab & "}")
' Any exception is swallowed, so a failed fit leaves whatever size and position had already been
' applied, and the caller continues.
Generator.WriteLine(vbTab & vbTab & vbTab & "catch { }")
Generator.WriteLine(vbTab & vbTab & "}")
Generator.WriteLine(vbTab & "}")
Generator.WriteLine("}")

    End Sub
End Class
