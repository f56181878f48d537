' Generates the VB.NET code-behind for an ASP.NET web form that edits one project's settings row,
' writing it through the SchemaGenerator passed in. GenerateCode first registers a menu entry for
' the page through AddMenuRecord. It then writes a change-log header, the Imports and one page
' class, all fixed text except for the substituted generator parameters SystemDescription,
' ADONETDatabaseClient, NameSpace, BLNameSpace, DLNameSpace and UserName. In the emitted page,
' Page_Load loads the record into the controls, and the Update and Default buttons write or delete
' that record. Text boxes carry the record key, the add/update mode and the return path between
' postbacks.
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports PelnoBex.SchemaHandler.SchemaHandlerADO
Imports PelnoBex.SchemaHandler
Imports PelnoBex.SchemaHandler.Cobol
Imports PelnoBex.BaseServices
Imports PelnoBex.BaseServices.Generator
Imports PelnoBex
Imports PelnoBex.ToolServices



''' <summary>
''' Holds only the generation logic and keeps no state of its own. Everything it emits comes from
''' the generator's parameters, the current date or literal text.
''' </summary>
Public Class Template

   ''' <summary>
   ''' Emits the whole page class in one pass. The calls must stay in this order because output is
   ''' sequential: Write continues the current line and WriteLine ends it. Generator is passed ByRef
   ''' but is only read from and written to here, never reassigned.
   ''' </summary>
   Public Sub GenerateCode(ByRef Generator as SchemaGenerator)
      ' ===============================================================================
      ' You can use any normal .NET logic here... this is called from a Wrapper, but
      ' generates a single file, using the template.
      ' ===============================================================================
      Dim UserName       as String

      ' Padding with 20 spaces before cutting means Substring(0,20) can never run past the end. A
      ' 3-character name such as "abc" becomes 23 characters and is cut to "abc" plus 17 spaces,
      ' while a 25-character name loses its last 5. Because & treats Nothing as an empty string, a
      ' missing value yields 20 spaces.
      UserName = Generator.Parameters("UserName") & "                    "     ' No more than 20
      UserName = UserName.Substring(0,20)

      ' ===============================================================================
      Call AddMenuRecord(Generator, "Maintain Settings", "admin\CatSettingsEdit.aspx")

    ' Writes a comment block at the top of the generated file. Only the project description, the
    ' date and the user name vary between runs.
    Generator.WriteLine("' ===============================================================================")
    Generator.WriteLine("' Class Name:   CatSettingsEdit")
    Generator.WriteLine("'")
    Generator.Write("' Project Name: ")
    Generator.Write(Generator.Parameters("SystemDescription"))
    Generator.WriteLine("")
    Generator.WriteLine("'")
    Generator.WriteLine("' Description:  Webform that allows editing of the catsettings table")
    Generator.WriteLine("' ===============================================================================")
    Generator.WriteLine("'")
    Generator.WriteLine("' Date         Build#  By                   Modifications")
    Generator.WriteLine("' ===============================================================================")
    ' With a three-letter month, the date fills 11 characters after the leading "' ". Adding the
    ' 10 spaces puts the padded UserName at column 23, directly under "By". Its fixed 20
    ' characters plus one space then put "Initial release" under "Modifications". The date uses
    ' the current culture, so the text depends on both run date and culture.
    Generator.Write("' ")
    Generator.Write(System.DateTime.Today.ToString("dd-MMM-yyyy"))
    Generator.Write("          ")
    Generator.Write(UserName)
    Generator.WriteLine(" Initial release")
    Generator.WriteLine("'")
    Generator.WriteLine("' ===============================================================================")
    Generator.WriteLine("Imports System ")
    Generator.WriteLine("Imports System.Collections ")
    Generator.WriteLine("Imports System.ComponentModel ")
    Generator.WriteLine("Imports System.Data ")
    ' Finishes the import on the same line, so a parameter value of OleDb produces Imports
    ' System.Data.OleDb.
    Generator.Write("Imports System.Data.")
    Generator.Write(Generator.Parameters("ADONETDatabaseClient"))
    Generator.WriteLine("")
    Generator.WriteLine("Imports System.Web ")
    Generator.WriteLine("Imports System.Web.SessionState ")
    Generator.WriteLine("Imports System.Web.UI ")
    Generator.WriteLine("Imports System.Web.UI.WebControls ")
    Generator.WriteLine("Imports System.Web.UI.HtmlControls ")
    Generator.WriteLine("Imports System.Reflection ")
    ' CatSettingsEntity and CatSettingsBusiness are used unqualified in the emitted code. They
    ' therefore have to be reachable through one of these two imports, the imports above, or the
    ' page's own namespace.
    Generator.Write("Imports ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.Write(".")
    Generator.Write(Generator.Parameters("BLNameSpace"))
    Generator.WriteLine("")
    Generator.Write("Imports ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.Write(".")
    Generator.Write(Generator.Parameters("DLNameSpace"))
    Generator.WriteLine("")
    Generator.WriteLine("Imports Catalytic.Framework ")
    Generator.WriteLine("Imports Catalytic.Framework.Web ")
    ' Wraps the page in the NameSpace parameter. The same value qualifies PageGroupTabs,
    ' PageHeader and PageFooter below, so those controls are expected in this namespace. The End
    ' Namespace written at the very end closes it.
    Generator.Write("Namespace ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.WriteLine(" ")
    Generator.WriteLine("")
    Generator.WriteLine(" Public Class CatSettingsEdit ")
    Generator.WriteLine(" Inherits System.Web.UI.Page ")
    ' ASP.NET binds each Protected control field to the markup control with the same ID when the
    ' .aspx page inherits this class. If a field is renamed here but its markup ID is not, the
    ' field stays Nothing at run time.
    Generator.WriteLine("   Protected lblTopTab1Caption As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected lblLabelProjectName As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected lblProjectName As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected optCustomStyle As System.Web.UI.WebControls.RadioButton ")
    Generator.WriteLine("   Protected optGlobalStyle As System.Web.UI.WebControls.RadioButton ")
    Generator.WriteLine("   Protected pnlGlobalStyle As System.Web.UI.WebControls.Panel ")
    Generator.WriteLine("   Protected pnlCustomStyle As System.Web.UI.WebControls.Panel ")
    Generator.WriteLine("   Protected lblLabelHeaderStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboHeaderStyle As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelItemsPerPage As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtItemsPerPage As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelGlobalStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboGlobalStyle As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelGlobalColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboGlobalColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelGlobalFontStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtGlobalFontStyle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelHeaderColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboHeaderColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelHeaderFontStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtHeaderFontStyle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelHeaderTitle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtHeaderTitle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelNavBarStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboNavBarStyle As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelNavBarColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboNavBarColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelNavBarFontStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtNavBarFontStyle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelTabStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboTabStyle As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelTabColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboTabColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelTabFontColor As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtTabFontColor As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelTabFontStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtTabFontStyle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelRolloverTabColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboRolloverTabColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelSelectedTabColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboSelectedTabColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelFooterStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboFooterStyle As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelFooterColorScheme As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboFooterColorScheme As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelFooterFontStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtFooterFontStyle As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelBodyColor As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtBodyColor As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelRowNumber As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtRowNumber As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelYearRange As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtYearRange As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelDateFormat As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboDateFormat As System.Web.UI.WebControls.DropDownList ")
    Generator.WriteLine("   Protected lblLabelImageDir As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtImageDir As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelTimeInterval As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtTimeInterval As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelTruncateLimit As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtTruncateLimit As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelMenuTruncateLimit As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtMenuTruncateLimit As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelTabNumberPerRow As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected txtTabNumberPerRow As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblLabelSingleTabRow As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected chkSingleTabRow As System.Web.UI.WebControls.CheckBox ")
    Generator.WriteLine("   Protected lblLabelMenuStyle As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected cboMenuStyle As System.Web.UI.WebControls.DropDownList ")
    ' These two text boxes hold the record key, PersonId and ProjectName, across postbacks.
    ' Page_Load sets them once, on the first request. The update, delete and redirect code reads
    ' them back rather than recomputing the key.
    Generator.WriteLine("   Protected txtOriginalValuePersonId As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected txtOriginalValueProjectName As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected lblNoResults As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected lblSortText As System.Web.UI.WebControls.Label ")
    Generator.WriteLine("   Protected lblSystemError As System.Web.UI.WebControls.Label ")
    ' _txtReferrerURL keeps the path to return to. _txtAddMode holds the string "true" or "false",
    ' and UpdateDatabase compares it exactly to choose between AddNew and Update.
    Generator.WriteLine("   Protected _txtReferrerURL As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected _txtAddMode As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected valRequiredFieldPersonId As System.Web.UI.WebControls.RequiredFieldValidator ")
    Generator.WriteLine("   Protected valRequiredFieldProjectName As System.Web.UI.WebControls.RequiredFieldValidator ")
    Generator.WriteLine("   Protected valRegularExpressionPersonId As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionHeaderStyle As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionItemsPerPage As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionNavBarStyle As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionTabStyle As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionFooterStyle As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionRowNumber As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionYearRange As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionTimeInterval As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionTruncateLimit As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionMenuTruncateLimit As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRegularExpressionTabNumberPerRow As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected cmdUpdate As System.Web.UI.WebControls.Button ")
    Generator.WriteLine("   Protected cmdDefault As System.Web.UI.WebControls.Button ")
    Generator.WriteLine("   Protected cmdCancel As System.Web.UI.WebControls.Button ")
    Generator.WriteLine("   Protected NavToSub As System.Web.UI.HtmlControls.HtmlInputHidden ")
    Generator.Write("   Protected PageGroupTabs1 As ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.WriteLine(".PageGroupTabs ")
    ' mPageMode is not kept between requests. It starts False on every request, and Page_Load sets
    ' it from the PU query value before SetupForm reads it.
    Generator.WriteLine("   Private mPageMode As Boolean = False ")
    Generator.Write("   Protected PageHeader1 As ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.WriteLine(".PageHeader ")
    Generator.WriteLine("   Protected _txtSortField As System.Web.UI.WebControls.TextBox ")
    Generator.WriteLine("   Protected cmdPreview1 As System.Web.UI.WebControls.Button ")
    Generator.WriteLine("   Protected valREItemsPerPage As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRERowNumber As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valREYearRange As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRETimeInterval As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRETruncateLimit As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valREMenuTruncateLimit As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected valRETabNumberPerRow As System.Web.UI.WebControls.RegularExpressionValidator ")
    Generator.WriteLine("   Protected cmdPreview2 As System.Web.UI.WebControls.Button ")
    Generator.Write("   Protected PageFooter1 As ")
    Generator.Write(Generator.Parameters("NameSpace"))
    Generator.WriteLine(".PageFooter ")
    Generator.WriteLine("")
    ' These read-only properties return the effective header and footer values. With the global
    ' option checked they return the shared global selection; otherwise they return the section's
    ' own control. The list-based ones read SelectedItem directly, so the chosen list needs a
    ' selected item. The font-style ones return the raw text, without the size suffixes
    ' cmdUpdate_Click appends when saving.
    Generator.WriteLine("   Public ReadOnly Property HeaderStyle() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return cboHeaderStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    Generator.WriteLine("   Public ReadOnly Property HeaderColorScheme() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return cboHeaderColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    Generator.WriteLine("   Public ReadOnly Property HeaderFontStyle() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return txtGlobalFontStyle.Text ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return txtHeaderFontStyle.Text ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    Generator.WriteLine("   Public ReadOnly Property FooterStyle() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return cboFooterStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    Generator.WriteLine("   Public ReadOnly Property FooterColorScheme() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return cboFooterColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    Generator.WriteLine("   Public ReadOnly Property FooterFontStyle() As String ")
    Generator.WriteLine("     Get ")
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    Generator.WriteLine("         Return txtGlobalFontStyle.Text ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         Return txtFooterFontStyle.Text ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End Get ")
    Generator.WriteLine("   End Property ")
    Generator.WriteLine("")
    ' Runs on every request. It clears the previous error and reads PU, and it fills the form only
    ' on the first, non-postback request. After that it applies the button attributes and calls
    ' SetupForm every time.
    Generator.WriteLine("   Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) ")
    Generator.WriteLine("     lblSystemError.Text = """" ")
    ' PU changes mPageMode only when it is present and non-empty. PU=1 gives True, PU=0 or any
    ' other text gives False, and a missing or empty PU leaves the starting value False.
    Generator.WriteLine("     If Not (Request(""PU"") Is Nothing) AndAlso Not (Request(""PU"").Length = 0) Then ")
    Generator.WriteLine("       mPageMode = (Request(""PU"") = ""1"") ")
    Generator.WriteLine("     End If ")
    Generator.WriteLine("     If Not IsPostBack Then ")
    Generator.WriteLine("       PageGroupTabs1.TabText = ""Maintain Settings"" ")
    ' The tab group name is taken from PG only when PG is non-empty. Otherwise the control keeps
    ' whatever group name it already has.
    Generator.WriteLine("       If Not (Request(""PG"") Is Nothing) AndAlso Not (Request(""PG"").ToString = """") Then ")
    Generator.WriteLine("         PageGroupTabs1.GroupName = Request(""PG"").ToString ")
    Generator.WriteLine("       End If ")
    ' The key is fixed to PersonId "0" plus the current Settings.ProjectName. PopulateRecord is
    ' called with the same text box values, so the row loaded here is the row that Update or
    ' Default later writes or deletes.
    Generator.WriteLine("       txtOriginalValuePersonId.Text = ""0"" ")
    Generator.WriteLine("       txtOriginalValueProjectName.Text = Settings.ProjectName ")
    Generator.WriteLine("       PopulateRecord(txtOriginalValuePersonId.Text, txtOriginalValueProjectName.Text) ")
    ' The form always opens in global-style mode, with only the global panel visible, whatever the
    ' stored section values are. The stored per-section values are still loaded into the hidden
    ' custom controls.
    Generator.WriteLine("       optGlobalStyle.Checked = True ")
    Generator.WriteLine("       pnlGlobalStyle.Visible = True ")
    Generator.WriteLine("       pnlCustomStyle.Visible = False ")
    ' The return path is this page's own PATH_INFO. After a save or reset, the user therefore
    ' comes back to this same form, with the key in the query string.
    Generator.WriteLine("       _txtReferrerURL.Text = Request.ServerVariables(""PATH_INFO"").ToString ")
    Generator.WriteLine("     End If ")
    ' confirm returns false when the user cancels, and returning false from onclick stops the
    ' button's postback. cmdDefault_Click therefore runs only after the user agrees.
    Generator.WriteLine("     cmdDefault.Attributes(""onclick"") = ""return confirm('Do you really want to reset all values to defaults?');"" ")
    ' The hover colors come from the Settings currently in force, not from the values being
    ' edited, so unsaved edits do not change how the buttons react.
    Generator.WriteLine("     cmdUpdate.Attributes.Add(""onmouseover"", ""this.style.color='"" + Settings.RolloverTabColorScheme + ""';"") ")
    Generator.WriteLine("     cmdUpdate.Attributes.Add(""onmouseout"", ""this.style.color='"" + Settings.TabFontColor + ""';"") ")
    Generator.WriteLine("     cmdCancel.Attributes.Add(""onmouseover"", ""this.style.color='"" + Settings.RolloverTabColorScheme + ""';"") ")
    Generator.WriteLine("     cmdCancel.Attributes.Add(""onmouseout"", ""this.style.color='"" + Settings.TabFontColor + ""';"") ")
    Generator.WriteLine("     cmdDefault.Attributes.Add(""onmouseover"", ""this.style.color='"" + Settings.RolloverTabColorScheme + ""';"") ")
    Generator.WriteLine("     cmdDefault.Attributes.Add(""onmouseout"", ""this.style.color='"" + Settings.TabFontColor + ""';"") ")
    Generator.WriteLine("     cmdPreview1.Attributes.Add(""onmouseover"", ""this.style.color='"" + Settings.RolloverTabColorScheme + ""';"") ")
    Generator.WriteLine("     cmdPreview1.Attributes.Add(""onmouseout"", ""this.style.color='"" + Settings.TabFontColor + ""';"") ")
    Generator.WriteLine("     cmdPreview2.Attributes.Add(""onmouseover"", ""this.style.color='"" + Settings.RolloverTabColorScheme + ""';"") ")
    Generator.WriteLine("     cmdPreview2.Attributes.Add(""onmouseout"", ""this.style.color='"" + Settings.TabFontColor + ""';"") ")
    ' SetupForm is called last so that it sees mPageMode as set from PU on this request.
    Generator.WriteLine("     SetupForm ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' In page mode the Cancel button is hidden, and the header and footer controls receive the
    ' same flag. This runs on every request because mPageMode is recomputed each time.
    Generator.WriteLine("   Protected Sub SetupForm() ")
    Generator.WriteLine("     cmdCancel.Visible = Not mPageMode ")
    Generator.WriteLine("     PageHeader1.PageMode = mPageMode ")
    Generator.WriteLine("     PageFooter1.PageMode = mPageMode ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' InitializeComponent must run before MyBase.OnInit and before the Load stage. It is what
    ' attaches Page_Load and the button and option handlers, and none of them would run without
    ' it.
    Generator.WriteLine("   Protected Overloads Overrides Sub OnInit(ByVal e As EventArgs) ")
    Generator.WriteLine("     InitializeComponent ")
    Generator.WriteLine("     MyBase.OnInit(e) ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    Generator.WriteLine("   Private Sub InitializeComponent() ")
    Generator.WriteLine("     AddHandler Me.optCustomStyle.CheckedChanged, AddressOf Me.optCustomStyle_CheckedChanged ")
    Generator.WriteLine("     AddHandler Me.optGlobalStyle.CheckedChanged, AddressOf Me.optGlobalStyle_CheckedChanged ")
    Generator.WriteLine("     AddHandler Me.cmdUpdate.Click, AddressOf Me.cmdUpdate_Click ")
    Generator.WriteLine("     AddHandler Me.cmdCancel.Click, AddressOf Me.cmdCancel_Click ")
    Generator.WriteLine("     AddHandler Me.cmdDefault.Click, AddressOf cmdDefault_Click ")
    Generator.WriteLine("     AddHandler Me.Load, AddressOf Me.Page_Load ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Builds a new CatSettingsEntity from the key text boxes and the form, then adds or updates
    ' the row and returns to the referrer. Nothing happens when page validation fails, so the form
    ' stays as the user typed it. Text fields are copied as entered. List values are copied only
    ' when an item is selected and its value is non-empty.
    Generator.WriteLine("   Public Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) ")
    Generator.WriteLine("     If Page.IsValid Then ")
    Generator.WriteLine("       Dim obj As CatSettingsEntity = New CatSettingsEntity ")
    Generator.WriteLine("       obj.PersonId = txtOriginalValuePersonId.Text ")
    Generator.WriteLine("       obj.ProjectName = txtOriginalValueProjectName.Text ")
    Generator.WriteLine("       obj.ItemsPerPage = txtItemsPerPage.Text ")
    Generator.WriteLine("       obj.HeaderTitle = txtHeaderTitle.Text ")
    ' In global mode, one style and one color scheme are copied to all four sections: header, nav
    ' bar, tab and footer. If a global list has no usable selection, those four properties keep
    ' whatever the new entity starts with.
    Generator.WriteLine("       If optGlobalStyle.Checked Then ")
    ' The Is Nothing test comes first and uses AndAlso, so Value is read only when an item exists.
    Generator.WriteLine("         If Not (cboGlobalStyle.SelectedItem Is Nothing) AndAlso Not (cboGlobalStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.HeaderStyle = cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.NavBarStyle = cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.TabStyle = cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.FooterStyle = cboGlobalStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         If Not (cboGlobalColorScheme.SelectedItem Is Nothing) AndAlso Not (cboGlobalColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.HeaderColorScheme = cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.NavBarColorScheme = cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.TabColorScheme = cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("           obj.FooterColorScheme = cboGlobalColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    ' Each section gets the global font text plus a fixed suffix. With the default "font-family:
    ' verdana;", the header is saved as "font-family: verdana; color:white; font-size: 16pt;". Nav
    ' bar and tab get "font-size: 10pt;" and footer gets "font-size: 8pt;". The suffix is appended
    ' on every save, and the global text box is reset to the literal on load rather than read
    ' back.
    Generator.WriteLine("         obj.HeaderFontStyle = txtGlobalFontStyle.Text + "" color:white; font-size: 16pt;"" ")
    Generator.WriteLine("         obj.NavBarFontStyle = txtGlobalFontStyle.Text + "" font-size: 10pt;"" ")
    Generator.WriteLine("         obj.TabFontStyle = txtGlobalFontStyle.Text + "" font-size: 10pt;"" ")
    Generator.WriteLine("         obj.FooterFontStyle = txtGlobalFontStyle.Text + "" font-size: 8pt;"" ")
    Generator.WriteLine("         obj.TabFontColor = txtTabFontColor.Text ")
    Generator.WriteLine("       Else ")
    ' In custom mode, each section value is first set to an empty string and then overwritten only
    ' when its list has a non-empty selection. An empty choice is therefore saved as an empty
    ' string, not as the entity's starting value.
    Generator.WriteLine("         obj.HeaderStyle = """" ")
    Generator.WriteLine("         If Not (cboHeaderStyle.SelectedItem Is Nothing) AndAlso Not (cboHeaderStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.HeaderStyle = cboHeaderStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.HeaderColorScheme = """" ")
    Generator.WriteLine("         If Not (cboHeaderColorScheme.SelectedItem Is Nothing) AndAlso Not (cboHeaderColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.HeaderColorScheme = cboHeaderColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.HeaderFontStyle = txtHeaderFontStyle.Text ")
    Generator.WriteLine("         obj.HeaderTitle = txtHeaderTitle.Text ")
    Generator.WriteLine("         obj.NavBarStyle = """" ")
    Generator.WriteLine("         If Not (cboNavBarStyle.SelectedItem Is Nothing) AndAlso Not (cboNavBarStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.NavBarStyle = cboNavBarStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.NavBarColorScheme = """" ")
    Generator.WriteLine("         If Not (cboNavBarColorScheme.SelectedItem Is Nothing) AndAlso Not (cboNavBarColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.NavBarColorScheme = cboNavBarColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.NavBarFontStyle = txtNavBarFontStyle.Text ")
    Generator.WriteLine("         obj.TabStyle = """" ")
    Generator.WriteLine("         If Not (cboTabStyle.SelectedItem Is Nothing) AndAlso Not (cboTabStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.TabStyle = cboTabStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.TabColorScheme = """" ")
    Generator.WriteLine("         If Not (cboTabColorScheme.SelectedItem Is Nothing) AndAlso Not (cboTabColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.TabColorScheme = cboTabColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.TabFontColor = txtTabFontColor.Text ")
    Generator.WriteLine("         obj.TabFontStyle = txtTabFontStyle.Text ")
    Generator.WriteLine("         obj.FooterStyle = """" ")
    Generator.WriteLine("         If Not (cboFooterStyle.SelectedItem Is Nothing) AndAlso Not (cboFooterStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.FooterStyle = cboFooterStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.FooterColorScheme = """" ")
    Generator.WriteLine("         If Not (cboFooterColorScheme.SelectedItem Is Nothing) AndAlso Not (cboFooterColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("           obj.FooterColorScheme = cboFooterColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("         obj.FooterFontStyle = txtFooterFontStyle.Text ")
    Generator.WriteLine("       End If ")
    ' The rollover and selected tab colors, the date format and the remaining fields are set the
    ' same way in both modes.
    Generator.WriteLine("       obj.RolloverTabColorScheme = """" ")
    Generator.WriteLine("       If Not (cboRolloverTabColorScheme.SelectedItem Is Nothing) AndAlso Not (cboRolloverTabColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("         obj.RolloverTabColorScheme = cboRolloverTabColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("       obj.SelectedTabColorScheme = """" ")
    Generator.WriteLine("       If Not (cboSelectedTabColorScheme.SelectedItem Is Nothing) AndAlso Not (cboSelectedTabColorScheme.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("         obj.SelectedTabColorScheme = cboSelectedTabColorScheme.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("       obj.BodyColor = txtBodyColor.Text ")
    Generator.WriteLine("       obj.RowNumber = txtRowNumber.Text ")
    Generator.WriteLine("       obj.YearRange = txtYearRange.Text ")
    Generator.WriteLine("       obj.DateFormat = """" ")
    Generator.WriteLine("       If Not (cboDateFormat.SelectedItem Is Nothing) AndAlso Not (cboDateFormat.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("         obj.DateFormat = cboDateFormat.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("       obj.ImageDir = txtImageDir.Text ")
    Generator.WriteLine("       obj.TimeInterval = txtTimeInterval.Text ")
    Generator.WriteLine("       obj.TruncateLimit = txtTruncateLimit.Text ")
    Generator.WriteLine("       obj.MenuTruncateLimit = txtMenuTruncateLimit.Text ")
    Generator.WriteLine("       obj.TabNumberPerRow = txtTabNumberPerRow.Text ")
    ' SingleTabRow is stored as the text "1" or "0". PopulateRecord passes the same "1" to
    ' ConvertToBoolean when reading it back.
    Generator.WriteLine("       obj.SingleTabRow = """" ")
    Generator.WriteLine("       If chkSingleTabRow.Checked Then ")
    Generator.WriteLine("         obj.SingleTabRow = ""1"" ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         obj.SingleTabRow = ""0"" ")
    Generator.WriteLine("       End If ")
    ' MenuStyle has no blank fallback. Without a usable selection, the entity keeps its own value.
    Generator.WriteLine("       If Not (cboMenuStyle.SelectedItem Is Nothing) AndAlso Not (cboMenuStyle.SelectedItem.Value.ToString.Length = 0) Then ")
    Generator.WriteLine("         obj.MenuStyle = cboMenuStyle.SelectedItem.Value.ToString ")
    Generator.WriteLine("       End If ")
    ' The MySettings session entry is cleared only after a successful write, and the redirect ends
    ' processing of this request. On failure, lblSystemError has already been filled by
    ' UpdateDatabase, and the form keeps the user's input.
    Generator.WriteLine("       If Page.IsValid Then ")
    Generator.WriteLine("         If UpdateDatabase(obj) Then ")
    Generator.WriteLine("           Session(""MySettings"") = Nothing ")
    ' With the default return path, the redirect target is the page path, such as
    ' /admin/CatSettingsEdit.aspx, followed by ?PersonId=0&ProjectName= and the project name.
    Generator.WriteLine("           Response.Redirect(ReferrerPath() + ""?PersonId="" + txtOriginalValuePersonId.Text + ""&ProjectName="" + txtOriginalValueProjectName.Text) ")
    Generator.WriteLine("         End If ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("     End If ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Resets to defaults by deleting the stored row for the key. After the redirect, the first
    ' load calls PopulateRecord again. If Load then returns Nothing, InitializeRecord refills the
    ' form from Settings and switches to add mode. A failed delete leaves the page in place with
    ' the error shown.
    Generator.WriteLine("   Public Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) ")
    Generator.WriteLine("     If DeleteRecord(txtOriginalValuePersonId.Text, txtOriginalValueProjectName.Text) Then ")
    Generator.WriteLine("       Session(""MySettings"") = Nothing ")
    Generator.WriteLine("       Response.Redirect(ReferrerPath() + ""?PersonId="" + txtOriginalValuePersonId.Text + ""&ProjectName="" + txtOriginalValueProjectName.Text) ")
    Generator.WriteLine("     End If ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Returns to the referrer path without the key query, discarding any edits.
    Generator.WriteLine("   Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) ")
    Generator.WriteLine("     Response.Redirect(ReferrerPath()) ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Accepts the stored path only if it is root-relative, that is, it starts with "/". Values
    ' starting with "//" or "/\" are rejected because browsers can read them as naming another
    ' host. For example, "/admin/x.aspx" is returned as is, while "//host/x" or an empty value
    ' falls back to this request's PATH_INFO.
    Generator.WriteLine("   Private Function ReferrerPath() As String ")
    Generator.WriteLine("     Dim url As String = _txtReferrerURL.Text ")
    Generator.WriteLine("     If Not (url Is Nothing) AndAlso url.StartsWith(""/"") AndAlso Not url.StartsWith(""//"") AndAlso Not url.StartsWith(""/\"") Then ")
    Generator.WriteLine("       Return url ")
    Generator.WriteLine("     End If ")
    Generator.WriteLine("     Return Request.ServerVariables(""PATH_INFO"").ToString ")
    Generator.WriteLine("   End Function ")
    Generator.WriteLine("")
    ' The two option handlers swap panel visibility so that one panel is shown at a time, matching
    ' the state Page_Load sets on first load. Which values are saved is decided in cmdUpdate_Click
    ' by optGlobalStyle.Checked, not by which panel is visible.
    Generator.WriteLine("   Private Sub optCustomStyle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) ")
    Generator.WriteLine("     pnlGlobalStyle.Visible = False ")
    Generator.WriteLine("     pnlCustomStyle.Visible = True ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    Generator.WriteLine("   Private Sub optGlobalStyle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) ")
    Generator.WriteLine("     pnlGlobalStyle.Visible = True ")
    Generator.WriteLine("     pnlCustomStyle.Visible = False ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Prepares add mode when no stored row exists. _txtAddMode becomes "true" so the next save
    ' calls AddNew, and the Default button is hidden. Each control is filled from Settings. The
    ' lists are passed as strings of ListItem Value/Display pairs, together with the value to
    ' select. Style lists use values 2 to 7, and color lists use color names.
    Generator.WriteLine("   Protected Sub InitializeRecord() ")
    Generator.WriteLine("     _txtAddMode.Text = ""true"" ")
    Generator.WriteLine("     cmdDefault.Visible = False ")
    Generator.WriteLine("     lblProjectName.Text = Settings.ProjectName ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboHeaderStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", Settings.HeaderStyle) ")
    ' The global lists are seeded from the header values, so the global choice shown on load is
    ' whatever the header currently uses. PopulateRecord does the same.
    Generator.WriteLine("     UISupport.PopulateComboBox(cboGlobalStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", Settings.HeaderStyle) ")
    Generator.WriteLine("     txtItemsPerPage.Text = Settings.ItemsPerPage.ToString ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboHeaderColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.HeaderColorScheme) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboGlobalColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.HeaderColorScheme) ")
    Generator.WriteLine("     txtHeaderFontStyle.Text = Settings.HeaderFontStyle ")
    ' The global font text is always reset to this literal rather than loaded from any saved
    ' value.
    Generator.WriteLine("     txtGlobalFontStyle.Text = ""font-family: verdana;"" ")
    Generator.WriteLine("     txtHeaderTitle.Text = Settings.HeaderTitle ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboNavBarStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", Settings.NavBarStyle) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboNavBarColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.NavBarColorScheme) ")
    Generator.WriteLine("     txtNavBarFontStyle.Text = Settings.NavBarFontStyle ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboTabStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", Settings.TabStyle) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.TabColorScheme) ")
    Generator.WriteLine("     txtTabFontColor.Text = Settings.TabFontColor ")
    Generator.WriteLine("     txtTabFontStyle.Text = Settings.TabFontStyle ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboRolloverTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.RolloverTabColorScheme) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboSelectedTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.SelectedTabColorScheme) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboFooterStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", Settings.FooterStyle) ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboFooterColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", Settings.FooterColorScheme) ")
    Generator.WriteLine("     txtFooterFontStyle.Text = Settings.FooterFontStyle ")
    Generator.WriteLine("     txtBodyColor.Text = Settings.BodyColor ")
    Generator.WriteLine("     txtRowNumber.Text = Settings.RowNumber ")
    Generator.WriteLine("     txtYearRange.Text = Settings.YearRange ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboDateFormat, ""<ListItem><Value>dd/MM/yyyy</Value><Display>dd/MM/yyyy</Display></ListItem><ListItem><Value>d/M/y</Value><Display>d/M/y</Display></ListItem>"", Settings.DateFormat) ")
    Generator.WriteLine("     txtImageDir.Text = Settings.ImageDir ")
    Generator.WriteLine("     txtTimeInterval.Text = Settings.TimeInterval.ToString ")
    Generator.WriteLine("     txtTruncateLimit.Text = Settings.TruncateLimit.ToString ")
    Generator.WriteLine("     txtMenuTruncateLimit.Text = Settings.MenuTruncateLimit.ToString ")
    Generator.WriteLine("     txtTabNumberPerRow.Text = Settings.TabNumberPerRow.ToString ")
    ' Here Settings.SingleTabRow is assigned directly to Checked. PopulateRecord instead converts
    ' the stored "1"/"0" text.
    Generator.WriteLine("     chkSingleTabRow.Checked = Settings.SingleTabRow ")
    Generator.WriteLine("     UISupport.PopulateComboBox(cboMenuStyle, ""<ListItem><Value>Horizontal</Value><Display>Horizontal</Display></ListItem><ListItem><Value>Vertical</Value><Display>Vertical</Display></ListItem>"", Settings.MenuStyle) ")
    Generator.WriteLine("   End Sub ")
    Generator.WriteLine("")
    ' Chooses AddNew when _txtAddMode is exactly "true" and Update in every other case, passing
    ' the literal "ConnectionString" as the first argument. Any exception is formatted into
    ' lblSystemError. Returning False keeps cmdUpdate_Click from redirecting.
    Generator.WriteLine("   Protected Function UpdateDatabase(ByVal obj As CatSettingsEntity) As Boolean ")
    Generator.WriteLine("     Try ")
    Generator.WriteLine("       If _txtAddMode.Text = ""true"" Then ")
    Generator.WriteLine("         CatSettingsBusiness.AddNew(""ConnectionString"", obj) ")
    Generator.WriteLine("       Else ")
    Generator.WriteLine("         CatSettingsBusiness.Update(""ConnectionString"", obj) ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("       Return True ")
    Generator.WriteLine("     Catch ex As Exception ")
    Generator.WriteLine("       lblSystemError.Text = WebFormUtils.FormatException(ex) ")
    ' When the entity's ErrorCollection holds entries, they are displayed in the same label after
    ' the formatted exception text.
    Generator.WriteLine("       If Not (obj.ErrorCollection.Count = 0) Then ")
    Generator.WriteLine("         Validation.DisplayErrors(obj.ErrorCollection, lblSystemError) ")
    Generator.WriteLine("       End If ")
    Generator.WriteLine("       Return False ")
    Generator.WriteLine("     End Try ")
    Generator.WriteLine("   End Function ")
    Generator.WriteLine("")
    ' Loads the row for the key and passes it to Delete. A failure in either call is reported in
    ' lblSystemError and returns False.
    Generator.WriteLine("   Protected Function DeleteRecord(ByVal PersonId As String, ByVal ProjectName As String) As Boolean ")
    Generator.WriteLine("     Try ")
    Generator.WriteLine("       Dim obj As CatSettingsEntity = CatSettingsBusiness.Load(""ConnectionString"", PersonId, ProjectName) ")
    Generator.WriteLine("       CatSettingsBusiness.Delete(""ConnectionString"", obj) ")
    Generator.WriteLine("       Return True ")
    Generator.WriteLine("     Catch ex As Exception ")
    Generator.WriteLine("       lblSystemError.Text = WebFormUtils.FormatException(ex) ")
    Generator.WriteLine("       Return False ")
    Generator.WriteLine("     End Try ")
    Generator.WriteLine("   End Function ")
    Generator.WriteLine("")
    ' Sets _txtAddMode to "false" before loading. It stays in update mode when the row is found,
    ' and InitializeRecord overrides it to "true" when Load returns Nothing. This Load call passes
    ' an extra True argument that DeleteRecord's call does not.
    Generator.WriteLine("   Protected Sub PopulateRecord(ByVal PersonId As String, ByVal ProjectName As String) ")
    Generator.WriteLine("     _txtAddMode.Text = ""false"" ")
    Generator.WriteLine("     Dim obj As CatSettingsEntity = CatSettingsBusiness.Load(""ConnectionString"", PersonId, ProjectName, True) ")
    Generator.WriteLine("     If Not (obj Is Nothing) Then ")
    Generator.WriteLine("       lblProjectName.Text = obj.ProjectName ")
    ' List values are converted with ToString before being passed as the value to select, while
    ' text boxes take the entity values directly.
    Generator.WriteLine("       UISupport.PopulateComboBox(cboHeaderStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", obj.HeaderStyle.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboGlobalStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", obj.HeaderStyle.ToString) ")
    Generator.WriteLine("       txtItemsPerPage.Text = obj.ItemsPerPage ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboHeaderColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.HeaderColorScheme.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboGlobalColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.HeaderColorScheme.ToString) ")
    Generator.WriteLine("       txtHeaderFontStyle.Text = obj.HeaderFontStyle ")
    Generator.WriteLine("       txtGlobalFontStyle.Text = ""font-family: verdana;"" ")
    Generator.WriteLine("       txtHeaderTitle.Text = obj.HeaderTitle ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboNavBarStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", obj.NavBarStyle.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboNavBarColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.NavBarColorScheme.ToString) ")
    Generator.WriteLine("       txtNavBarFontStyle.Text = obj.NavBarFontStyle ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboTabStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", obj.TabStyle.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.TabColorScheme.ToString) ")
    Generator.WriteLine("       txtTabFontColor.Text = obj.TabFontColor ")
    Generator.WriteLine("       txtTabFontStyle.Text = obj.TabFontStyle ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboRolloverTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.RolloverTabColorScheme.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboSelectedTabColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.SelectedTabColorScheme.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboFooterStyle, ""<ListItem><Value>2</Value><Display>Professional</Display></ListItem><ListItem><Value>3</Value><Display>XP Square</Display></ListItem><ListItem><Value>4</Value><Display>Conservative</Display></ListItem><ListItem><Value>5</Value><Display>Technical</Display></ListItem><ListItem><Value>6</Value><Display>Seventies</Display></ListItem><ListItem><Value>7</Value><Display>Modern</Display></ListItem>"", obj.FooterStyle.ToString) ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboFooterColorScheme, ""<ListItem><Value>blue</Value><Display>blue</Display></ListItem><ListItem><Value>green</Value><Display>green</Display></ListItem><ListItem><Value>red</Value><Display>red</Display></ListItem><ListItem><Value>lime</Value><Display>lime</Display></ListItem><ListItem><Value>yellow</Value><Display>yellow</Display></ListItem><ListItem><Value>purple</Value><Display>purple</Display></ListItem><ListItem><Value>gray</Value><Display>gray</Display></ListItem>"", obj.FooterColorScheme.ToString) ")
    Generator.WriteLine("       txtFooterFontStyle.Text = obj.FooterFontStyle ")
    Generator.WriteLine("       txtBodyColor.Text = obj.BodyColor ")
    Generator.WriteLine("       txtRowNumber.Text = obj.RowNumber ")
    Generator.WriteLine("       txtYearRange.Text = obj.YearRange ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboDateFormat, ""<ListItem><Value>dd/MM/yyyy</Value><Display>dd/MM/yyyy</Display></ListItem><ListItem><Value>d/M/y</Value><Display>d/M/y</Display></ListItem>"", obj.DateFormat.ToString) ")
    Generator.WriteLine("       txtImageDir.Text = obj.ImageDir ")
    Generator.WriteLine("       txtTimeInterval.Text = obj.TimeInterval ")
    Generator.WriteLine("       txtTruncateLimit.Text = obj.TruncateLimit ")
    Generator.WriteLine("       txtMenuTruncateLimit.Text = obj.MenuTruncateLimit ")
    Generator.WriteLine("       txtTabNumberPerRow.Text = obj.TabNumberPerRow ")
    ' SingleTabRow is checked against "1", the value cmdUpdate_Click writes for a ticked box.
    Generator.WriteLine("       chkSingleTabRow.Checked = TypeConversion.ConvertToBoolean(obj.SingleTabRow, ""1"") ")
    Generator.WriteLine("       UISupport.PopulateComboBox(cboMenuStyle, ""<ListItem><Value>Horizontal</Value><Display>Horizontal</Display></ListItem><ListItem><Value>Vertical</Value><Display>Vertical</Display></ListItem>"", obj.MenuStyle) ")
    Generator.WriteLine("     Else ")
    Generator.WriteLine("       InitializeRecord ")
    Generator.WriteLine("     End If ")
    Generator.WriteLine("   End Sub ")
    ' Closes the class and then the namespace opened near the top. Nothing is written after End
    ' Namespace, so the generated file ends here.
    Generator.WriteLine(" End Class ")
    Generator.WriteLine("End Namespace")
   End Sub

    ''' <summary>
    ''' Adds one menu record pointing at PageName. It uses the MenuId of an existing global MENU
    ''' entity as the record's first argument, with the caller's description, a fixed icon path,
    ''' True and an empty final argument.
    ''' </summary>
    Public Sub AddMenuRecord(ByRef Generator as SchemaGenerator, ByVal Description as String, ByVal PageName as String)
        ' The empty Catch discards any exception from the lookup or the insert. Menu registration
        ' can therefore fail without stopping GenerateCode.
        Try
            Dim MenuItem as EntityDomain
            Dim MenuId as String
            ' Asks for the MENU entity with id 103. If GetEntity returns Nothing, no menu record
            ' is added and the method returns quietly.
            MenuItem = Generator.GlobalEntities.GetEntity("MENU", 103)
            If Not MenuItem Is Nothing Then
                MenuId = MenuItem.GetAttribute("MenuId")
                Generator.AddMenuRecord(MenuId, Description, "treeview\File32.gif", True, PageName, "")
            End If
        Catch
        End Try
    End Sub

End Class
