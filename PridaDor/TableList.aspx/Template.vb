''' <summary>
''' Generates the ASP.NET markup for a searchable list page over one database table, writing
''' everything through the generator in the order the page reads: page directives, hidden state
''' fields, a collapsible search-criteria panel, a row of command buttons, and a paged, sortable
''' DataGrid. The method first reads table-level custom parameters and generator parameters into
''' local flags. Those flags then decide visibility attributes and which optional blocks are
''' emitted. Two passes walk the table's columns in the same order: the first builds a criteria row
''' for each eligible column, and the second builds one grid template column for each column. Named
''' code-preservation regions are written between sections so hand-written markup placed in them can
''' survive regeneration.
''' </summary>
Public Class Template

    ''' <summary>
    ''' Nothing is returned; every Write and WriteLine appends to the generator's output
    ''' immediately, so the order of calls is the order of text in the page, and moving a call moves
    ''' its markup. Generator must already have a Table and the PageLanguage, PageSuffix and
    ''' Namespace parameters, which are read below without defaults.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)

        ' Each flag reads a table custom parameter and falls back to the given default when it is
        ' absent. Search, clear, filter, print, add and export default to on, while the criteria
        ' panel and border columns default to off.
        Dim colAllListAddNew As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListAddNew", True)
        Dim colAllListSearchButton As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListSearchButton", True)
        Dim colAllListClearButton As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListClearButton", True)
        Dim colAllListFilterButton As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListFilterButton", True)
        Dim colAllListPrintButton As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListPrintButton", True)
        Dim colAllListShowCriteria As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListShowCriteria", False)
        ' The criteria panel's initial CSS display value: "none" keeps the panel collapsed, and it
        ' becomes "block" only when ListShowCriteria is true. The value is written into the inline
        ' style of divListCriteria further down.
        Dim strCriteriaDisplay As String = "none"
        If colAllListShowCriteria = True Then
            strCriteriaDisplay = "block"
        End If

        Dim colAllListExportCSV As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListExportCSV", True)
        ' Controls whether the keyword search row is written at the top of the criteria table,
        ' unless UseDBMetaData forces that row on.
        Dim blnKeywords As Boolean = Generator.Table.FindCustomParamBooleanWithDefault("ListKeywordSearch", True)

        ' The description is XML-escaped because it lands inside attribute values and label text.
        ' When the table has no Description parameter, the plain table name is used instead.
        Dim escapedDescription As String = Generator.EscapedXML(Generator.Table.FindCustomParamWithDefault("Description", Generator.Table.TableName))
        ' Folder used to build the ServicePath of cascading drop-downs; it defaults to "WS",
        ' giving paths such as ~/WS/<Table>AjaxWebService.asmx.
        Dim strWebServicesDir As String = Generator.ParametersWithDefault("WebServicesDir", "WS")
        Dim strTablePascalCaseName As String = Generator.Table.PascalCaseName
        Dim strAddButtonText As String
        ' Holds the Boolean's text ("True" or "False") in a String. The two If tests around the
        ' grid columns rely on Visual Basic converting that text back to a Boolean.
        Dim strShowBorderColumns As String = Generator.Table.FindCustomParamBooleanWithDefault("ListGridShowBorderColumns", False)
        Dim boolUseDBMetaData As Boolean = Generator.ParametersBooleanWithDefault("UseDBMetaData", False)
        ' With database metadata enabled, the print, filter and search buttons are forced on
        ' whatever the table parameters say. The same flag also forces the keyword row, every
        ' criteria row and every grid column later on.
        If boolUseDBMetaData = True Then
            colAllListPrintButton = True
            colAllListFilterButton = True
            colAllListSearchButton = True
        End If
        ' An absent ListLinkTable gives an empty string, so a zero Length below means no link
        ' table was named.
        Dim strListLinkTable As String = Generator.PascalCaseName(Generator.Table.FindCustomParamWithDefault("ListLinkTable", ""))
        Dim boolIsUpdatable As Boolean = True
        ' Updatability rules: a table with no primary key is never updatable. A table the schema
        ' marks as not updatable stays updatable only when a link table is named. For example, a
        ' view with a key and ListLinkTable set keeps edit links, and the same view without it
        ' loses them.
        If (Generator.Table.PKColumns.Count = 0) Then
            boolIsUpdatable = False
        ElseIf Generator.Table.IsUpdatable = False Then
            If strListLinkTable.Length = 0 Then
                boolIsUpdatable = False
            End If
        End If
        If boolIsUpdatable = False Then
            ' A non-updatable table always hides the Add button, overriding ListAddNew even when
            ' it is true.
            colAllListAddNew = False
        End If

        ' CodeFile becomes <PascalName>List.aspx.<PageSuffix> and Inherits becomes
        ' <Namespace>.<PascalName>List. For example, table Customer with suffix "vb" and namespace
        ' "App" gives CustomerList.aspx.vb and App.CustomerList.
        Generator.Write("<%@ Page Language=""")
        Generator.Write(Generator.Parameters("PageLanguage"))
        Generator.Write(""" MasterPageFile=""~/MasterPage.master"" AutoEventWireup=""false"" CodeFile=""")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.Write("List.aspx.")
        Generator.Write(Generator.Parameters("PageSuffix"))
        Generator.Write(""" EnableEventValidation=""false"" Inherits=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.Write(".")
        Generator.Write(Generator.Table.PascalCaseName)
        Generator.WriteLine("List""%>")
        Generator.Write("<%@ MasterType TypeName=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine(".CATBaseMaster"" %>")
        ' These tag names are the ones used later in the page (PageGroupTabs, LookupBox,
        ' TreePopupBox, TimePicker, DateBox, GridPageSizer), so a renamed registration must be
        ' matched in the emitted tags.
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""PageGroupTabs"" Src=""~/_uc/PageGroupTabs.ascx"" %>")
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""LookupBox"" Src=""~/_uc/LookupBox.ascx"" %>")
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""TreePopupBox"" Src=""~/_uc/TreePopupBox.ascx"" %>")
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""TimePicker"" Src=""~/_uc/TimePicker.ascx"" %>")
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""DateBox"" Src=""~/_uc/DateBox.ascx"" %>")
        Generator.WriteLine("<%@ Register TagPrefix=""Include"" TagName=""GridPageSizer"" Src=""~/_uc/GridPageSizer.ascx"" %>")
        Generator.Write("<%@ Import Namespace=""")
        Generator.Write(Generator.Parameters("Namespace"))
        Generator.WriteLine(""" %>")
        ' The ajaxToolkit prefix registered here is required by the CascadingDropDown extenders
        ' the criteria loop may emit.
        Generator.WriteLine("<%@ Register Assembly=""AjaxControlToolkit"" Namespace=""AjaxControlToolkit"" TagPrefix=""ajaxToolkit"" %>")
        Generator.WriteLine("<asp:Content id=""Content1"" ContentPlaceHolderid=""PageContent"" Runat=""Server"">")
        ' Server text boxes with Visible False are not rendered to the browser; they hold page
        ' values such as sort order and where clause for the page's server code.
        Generator.WriteLine("<asp:TextBox id=""_txtPG"" runat=""server"" visible=""False"" CssClass=""TextBoxStyle""></asp:TextBox>")
        Generator.WriteLine("<asp:TextBox id=""_txtTab"" runat=""server"" visible=""False"" CssClass=""TextBoxStyle""></asp:TextBox>")
        Generator.WriteLine("<asp:TextBox id=""_txtSortOrder"" runat=""server"" visible=""false"" cssclass=""TextBoxStyle""></asp:TextBox>")
        Generator.WriteLine("<asp:TextBox id=""_txtWhereClause"" runat=""server"" visible=""false"" cssclass=""TextBoxStyle""></asp:TextBox>")
        ' Unlike the text boxes above, these hidden inputs are rendered, so their values travel
        ' with each post back.
        Generator.WriteLine("<input type=""hidden"" name=""GridCount"" id=""GridCount"" runat=""server"" />")
        Generator.WriteLine("<input type=""hidden"" name=""ShowHideMode"" id=""ShowHideMode"" runat=""server"" />")
        ' Each preservation region is written as returned and then closed with an empty WriteLine,
        ' so the following markup starts on a fresh line.
        Generator.Write(Generator.CodePreservationRegion("ExtraHiddenFields"))
        Generator.WriteLine("")
        Generator.WriteLine("<Include:PageGroupTabs id=""PageGroupTabs1"" runat=""server""></Include:PageGroupTabs>")
        Generator.WriteLine("<br/>")
        ' The outer table has three sections in order: an error-message row, the criteria row, and
        ' the button row.
        Generator.WriteLine("<table class=""DefaultText"">")
        Generator.Write(Generator.CodePreservationRegion("BeforeError"))
        Generator.WriteLine("")
        Generator.WriteLine("  <tr valign=""top"">")
        Generator.WriteLine("    <td colspan=""2"">")
        ' The error label is emitted empty; the page fills it at run time.
        Generator.WriteLine("      <asp:Label id=""lblSystemError"" runat=""server"" forecolor=""red"" cssclass=""ErrorMessage""></asp:Label>")
        Generator.WriteLine("    </td>")
        Generator.WriteLine("  </tr>")
        Generator.Write(" ")
        Generator.Write(Generator.CodePreservationRegion("BeforeControls"))
        Generator.WriteLine("")
        Generator.WriteLine(" <tr valign=""top"">")
        Generator.WriteLine(vbTab & vbTab & "<td colspan=""2"">")
        ' The criteria panel's initial visibility comes from strCriteriaDisplay, so a page
        ' generated with ListShowCriteria off opens with the criteria hidden.
        Generator.Write(vbTab & vbTab & vbTab & "<div id=""divListCriteria"" style=""DISPLAY: ")
        Generator.Write(strCriteriaDisplay)
        Generator.WriteLine("; WIDTH: 100%; HEIGHT: auto;""> ")
        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<table>")
        Generator.Write(Generator.CodePreservationRegion("CriteriaBeforeControls"))
        Generator.WriteLine("")
        ' The keyword row is written when keyword search is enabled or database metadata is in
        ' use.
        If blnKeywords Or boolUseDBMetaData Then
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<tr valign=""top"">")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lblLabelKeywords"" runat=""server"" cssclass=""LabelStyle"">Keyword Search:</asp:Label>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</td>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:TextBox id=""txtKeywords"" runat=""server"" Columns=""40"" maxlength=""80"" cssclass=""TextBoxStyle""></asp:TextBox>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</td>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
        End If

        ' These variables are shared across iterations, but each is reassigned for every column
        ' before it is read, so no value carries over from the previous column.
        Dim objColumn As PelnoBex.SchemaHandler.SchemaHandlerADO.ADOColumn
        Dim escapedColumnDescription, strColumnDisplayType, strControlType, strLookupTable, strLookupColumn, strCascadeColumn, strCascadeDBColumn As String
        Dim strColumnDateType, strColumnFalseValue, strColumnTrueValue, strWatermarkText As String
        Dim colColumnListSelect As Boolean
        Dim colColumnShowInQS, colColumnShowInSS As Boolean
        Dim blnShowForShowOn As Boolean
        Dim blnShowForHide As Boolean
        For Each objColumn In Generator.Table.Columns
            ' ListSelect defaults to True, so a column appears in the criteria unless it is turned
            ' off explicitly.
            colColumnListSelect = objColumn.FindCustomParamBooleanWithDefault("ListSelect", True)
            ' ListLoadState takes a value from outside the form; only the exact strings
            ' "QueryString" and "StateEngine" set a flag, and any other value leaves both flags
            ' false.
            colColumnShowInQS = objColumn.FindCustomParamWithDefault("ListLoadState", "") = "QueryString"
            colColumnShowInSS = objColumn.FindCustomParamWithDefault("ListLoadState", "") = "StateEngine"
            blnShowForShowOn = False
            blnShowForHide = False
            ' Three cases. A column excluded from selection but given a load state becomes a
            ' read-only label. A selectable column with a load state sets blnShowForHide. A column
            ' with no load state sets neither flag. Example: ListSelect False with ListLoadState
            ' "QueryString" renders lbl<Name> instead of an input.
            If colColumnListSelect = False And (colColumnShowInQS Or colColumnShowInSS) Then
                blnShowForShowOn = True
            ElseIf colColumnShowInQS Or colColumnShowInSS Then
                blnShowForHide = True
            End If

            escapedColumnDescription = Generator.EscapedXML(objColumn.FindCustomParamWithDefault("Description", objColumn.ColumnName))
            ' ColumnDisplayType is an XML fragment; GetXMLElement pulls each named child element
            ' from it, such as ControlType, lookup and cascade settings, date control type and
            ' true/false values.
            strColumnDisplayType = objColumn.FindCustomParam("ColumnDisplayType")
            strControlType = Generator.GetXMLElement(strColumnDisplayType, "ControlType")
            strLookupTable = Generator.GetXMLElement(strColumnDisplayType, "LookupTable")
            strLookupColumn = Generator.GetXMLElement(strColumnDisplayType, "LookupColumn")
            strCascadeColumn = Generator.GetXMLElement(strColumnDisplayType, "CascadeColumn")
            strCascadeDBColumn = Generator.GetXMLElement(strColumnDisplayType, "CascadeDBColumn")
            strWatermarkText = objColumn.FindCustomParamWithDefault("WatermarkText", "")
            strColumnDateType = Generator.GetXMLElement(strColumnDisplayType, "DateControl")
            strColumnFalseValue = Generator.GetXMLElement(strColumnDisplayType, "FalseValue")
            strColumnTrueValue = Generator.GetXMLElement(strColumnDisplayType, "TrueValue")
            ' Bit columns always use "1" and "0" as their true and false values, replacing any
            ' TrueValue or FalseValue from the display type.
            If objColumn.DataType = "bit" Then
                strColumnTrueValue = "1"
                strColumnFalseValue = "0"
            End If
            Dim strPromptText As String = ""
            ' The prompt attribute text is built only when a watermark exists; otherwise an empty
            ' string is written into the cascading drop-down tag, which adds nothing.
            If strWatermarkText.Length <> 0 Then
                strPromptText = "PromptText=""" & strWatermarkText & """"
            End If
            ' And binds tighter than Or, so this reads as UseDBMetaData Or ((selected Or ShowOn Or
            ' ShowForHide) And DefaultControlType is not "none"). With metadata on, even a "none"
            ' column gets a row; with metadata off, a column selected for search but with control
            ' type "none" gets no row.
            If boolUseDBMetaData Or (colColumnListSelect Or blnShowForShowOn Or blnShowForHide) And objColumn.DefaultControlType <> "none" Then
                ' Image columns are skipped whether the image comes from the display-type
                ' ControlType or from the column's data type, so they never get a criteria row.
                If Not (strControlType = "image") Then
                    If objColumn.DataType <> "image" Then
                        ' Each criteria row is a label cell showing the escaped description
                        ' followed by a control cell; the label id is lblLabel<PascalName>.
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<tr valign=""top"">")
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>")
                        Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lblLabel")
                        Generator.Write(objColumn.PascalCaseName)
                        Generator.Write(""" runat=""server"" cssclass=""LabelStyle"">")
                        Generator.Write(escapedColumnDescription)
                        Generator.WriteLine(":</asp:Label>")
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</td>")
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td>")
                        ' Branch order matters. The read-only label wins over everything else. A
                        ' DatePicker default control type is checked before the XML ControlType,
                        ' so a date column's DateControl setting decides its control even if
                        ' ControlType says otherwise.
                        If blnShowForShowOn Then
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lbl")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" runat=""server"" cssclass=""TextBoxStyle""></asp:Label>")
                        ElseIf objColumn.DefaultControlType = "DatePicker" Then
                            ' The Calendar option emits both a check box and a calendar, named
                            ' chk<Name> and cal<Name>.
                            If strColumnDateType = "Calendar" Then
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:CheckBox id=""chk")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" runat=""server""></asp:CheckBox>")
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:Calendar id=""cal")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" runat=""server"" ")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Height=""180px"" Width=""200px"" BackColor=""White"" DayNameFormat=""FirstLetter"" ForeColor=""Black""")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Font-Size=""7pt"" Font-Names=""Verdana"" BorderColor=""#999999"" CellPadding=""4"">")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<todaydaystyle ForeColor=""Black"" BackColor=""#CCCCCC""></todaydaystyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<selectorstyle BackColor=""#CCCCCC""></selectorstyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<nextprevstyle VerticalAlign=""Bottom""></nextprevstyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<dayheaderstyle Font-Size=""7pt"" Font-Bold=""True"" BackColor=""#CCCCCC""></dayheaderstyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<selecteddaystyle Font-Bold=""True"" ForeColor=""White"" BackColor=""#666666""></selecteddaystyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<titlestyle Font-Bold=""True"" BorderColor=""Black"" BackColor=""#999999""></titlestyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<weekenddaystyle BackColor=""#FFFFCC""></weekenddaystyle>")
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<othermonthdaystyle ForeColor=""#808080""></othermonthdaystyle>" & vbTab & vbTab)
                                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</asp:Calendar>")
                            ElseIf strColumnDateType = "DatePicker" Then
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<Include:DateBox id=""dtb")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" runat=""server"" />")
                            ElseIf strColumnDateType = "TimePicker" Then
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<Include:timepicker id=""tmp")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" runat=""server""></Include:timepicker>")
                            Else
                                ' When DateControl is empty or unrecognized, a 10-character text
                                ' box is used with a regular-expression validator. The pattern
                                ' checks shape only: one or two digits, a slash, one or two
                                ' digits, a slash, then two to four digits. "3/7/24" and
                                ' "99/99/9999" pass, while "2024-07-03" fails.
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:TextBox id=""txt")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" runat=""server"" Columns=""10"" maxlength=""10"" cssclass=""TextBoxStyle""></asp:TextBox>")
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:RegularExpressionValidator id=valRE")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.Write(" Display=""Dynamic"" runat=""server"" ErrorMessage=""Date must have the following syntax: dd/mm/yyyy"" ControlToValidate=""txt")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.WriteLine(""" ValidationExpression=""^\d{1,2}\/\d{1,2}\/\d{2,4}$""  cssclass=""errorMessage""></asp:RegularExpressionValidator>")
                            End If
                        ElseIf strControlType = "DropDown" Then
                            ' The drop-down is emitted without items; its contents must come from
                            ' the page's server code or from the cascading extender below.
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:DropDownList id=""cbo")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" cssclass=""TextBoxStyle"" runat=""server""></asp:DropDownList>")
                            If strCascadeColumn.Length <> 0 Then
                                ' The extender's parent is cbo plus the pascal-cased cascade
                                ' column, so that column must itself render as a drop-down with
                                ' that id. Example: column City cascading from Country on table
                                ' Address with the default folder gives ParentControlID
                                ' cboCountry, ServiceMethod LoadCityDropDown and ServicePath
                                ' ~/WS/AddressAjaxWebService.asmx, with Category taken from
                                ' CascadeDBColumn.
                                Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<ajaxToolkit:CascadingDropDown ID=""cddcbo")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.Write(""" runat=""server"" TargetControlID=""cbo")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.Write(""" ParentControlID=""cbo")
                                Generator.Write(Generator.PascalCaseName(strCascadeColumn))
                                Generator.Write(""" ")
                                Generator.Write(strPromptText)
                                Generator.Write(" ServiceMethod=""Load")
                                Generator.Write(objColumn.PascalCaseName)
                                Generator.Write("DropDown"" ServicePath=""~/")
                                Generator.Write(strWebServicesDir)
                                Generator.Write("/")
                                Generator.Write(strTablePascalCaseName)
                                Generator.Write("AjaxWebService.asmx"" Category=""")
                                Generator.Write(strCascadeDBColumn)
                                Generator.WriteLine(""" />")
                            End If
                        ElseIf strControlType = "Popup" Then
                            Generator.WriteLine(vbTab & vbTab)
                            ' Popup columns use the registered LookupBox user control with the id
                            ' prefix lkb; TreePopup columns below use TreePopupBox with prefix
                            ' tpb.
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<Include:LookupBox id=""lkb")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" runat=""server""></Include:LookupBox>")
                        ElseIf strControlType = "TreePopup" Then
                            Generator.WriteLine(vbTab & vbTab)
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<Include:TreePopupBox id=""tpb")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" runat=""server""></Include:TreePopupBox>")
                        ElseIf strControlType = "ListBox" Then
                            ' ListBox columns get an empty list box, lst<Name>, with no items
                            ' written here.
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:ListBox id=""lst")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" runat=""server""></asp:ListBox>")
                        ElseIf strControlType = "RadioButton" Then
                        ElseIf strControlType = "TextBox" Or strControlType = "Slider" Or strControlType = "NumericUpDown" Or strControlType = "Ratings" Then
                            ' Text-like control types share a single-line text box whose Columns
                            ' and maxlength both come from DefaultDisplayLength. For example, a
                            ' length of 50 gives Columns="50" and maxlength="50".
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:TextBox id=""txt")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.Write(""" runat=""server"" Columns=""")
                            Generator.Write(objColumn.DefaultDisplayLength)
                            Generator.Write(""" maxlength=""")
                            Generator.Write(objColumn.DefaultDisplayLength)
                            Generator.WriteLine(""" cssclass=""TextBoxStyle""></asp:TextBox>")
                        ElseIf strControlType = "CheckBox" Or objColumn.DefaultControlType = "checkbox" Then
                            ' Check-box columns become a three-choice drop-down so a search can
                            ' leave the flag unset: an empty value for Not Selected, then the true
                            ' and false values. For a bit column the values are "", "1" and "0".
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:DropDownList id=""cbo")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" cssclass=""TextBoxStyle"" runat=""server"">")
                            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:ListItem Value="""">&lt;Not Selected&gt;</asp:ListItem>")
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:ListItem Value=""")
                            Generator.Write(strColumnTrueValue)
                            Generator.WriteLine(""">True</asp:ListItem>")
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:ListItem Value=""")
                            Generator.Write(strColumnFalseValue)
                            Generator.WriteLine(""">False</asp:ListItem>" & vbTab)
                            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</asp:DropDownList>")
                        ElseIf objColumn.DefaultControlType = "text" Then
                            ' When no display-type ControlType matched, the column's default
                            ' control type picks a plain text box, or below a multi-line box of 50
                            ' by 8.
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:TextBox id=""txt")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.Write(""" runat=""server"" Columns=""")
                            Generator.Write(objColumn.DefaultDisplayLength)
                            Generator.Write(""" maxlength=""")
                            Generator.Write(objColumn.DefaultDisplayLength)
                            Generator.WriteLine(""" cssclass=""TextBoxStyle""></asp:TextBox>")
                        ElseIf objColumn.DefaultControlType = "textarea" Then
                            Generator.Write(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<asp:TextBox id=""txt")
                            Generator.Write(objColumn.PascalCaseName)
                            Generator.WriteLine(""" runat=""server"" TextMode=""MultiLine"" Columns=""50"" Rows=""8"" cssclass=""TextBoxStyle""></asp:TextBox>")
                        End If
                        ' The control cell and row are closed for every column that reached this
                        ' point, even when no branch emitted a control, so such a column shows a
                        ' label beside an empty cell.
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</td>")
                        Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>")
                    End If
                End If
            End If
        Next

        ' These lines close the criteria table, the collapsible div, its cell and its row, in
        ' reverse order of opening.
        Generator.WriteLine(vbTab & vbTab & vbTab & "</table>")
        Generator.WriteLine(vbTab & vbTab & vbTab & "</div>")
        Generator.WriteLine(vbTab & vbTab & "</td>")
        Generator.WriteLine(vbTab & "</tr>")
        Generator.Write(Generator.CodePreservationRegion("BeforeButtons"))
        Generator.WriteLine("")
        Generator.WriteLine(vbTab & "<tr valign=""top"">")
        Generator.WriteLine(vbTab & vbTab & "<td colspan=""2"">")
        Generator.Write(vbTab & vbTab & vbTab & "<asp:Button id=""cmdSearch"" runat=""server"" Visible=""")
        ' CStr of a Boolean produces "True" or "False", which ASP.NET accepts as the Visible
        ' attribute value.
        Generator.Write(CStr(colAllListSearchButton))
        Generator.WriteLine(""" ToolTip=""Search for specified criteria"" Text=""Search"" cssclass=""ButtonStyle""></asp:Button>")

        strAddButtonText = Generator.Table.FindCustomParamWithDefault("ListAddButtonText", "Add")
        ' Only the exact text "Add", whether it is the default or set explicitly, gets the
        ' description appended, shortened by Truncate with a limit of 16. A custom label such as
        ' "New" is used unchanged.
        If strAddButtonText = "Add" Then
            strAddButtonText = strAddButtonText & " " & Generator.Truncate(escapedDescription, 16)
        End If
        Generator.WriteLine(vbTab & vbTab & vbTab)
        ' Every path emits a cmdAdd button, so server code can always refer to it. For views, the
        ' ListAddNew visibility applies only when the view has a pascal-cased name; otherwise the
        ' button is written hidden.
        If Generator.Table.TableType = "VIEW" Then
            If Generator.Table.PascalCaseName <> "" Then
                Generator.Write(vbTab & vbTab & vbTab & "<asp:Button id=""cmdAdd"" runat=""server"" Visible=""")
                Generator.Write(CStr(colAllListAddNew))
                Generator.Write(""" ToolTip=""Add a new ")
                Generator.Write(escapedDescription)
                Generator.Write(" record to the database"" Text=""")
                Generator.Write(strAddButtonText)
                Generator.Write(""" cssclass=""")
                Generator.Write(Generator.Table.FindCustomParamWithDefault("ListAddButtonStyle", "LongButtonStyle"))
                Generator.WriteLine("""></asp:Button>")
            Else
                Generator.Write(vbTab & vbTab & vbTab & "<asp:Button id=""cmdAdd"" runat=""server"" visible=""False"" ToolTip=""Add a new ")
                Generator.Write(escapedDescription)
                Generator.Write(" record to the database"" Text=""")
                Generator.Write(strAddButtonText)
                Generator.Write(""" cssclass=""")
                Generator.Write(Generator.Table.FindCustomParamWithDefault("ListAddButtonStyle", "LongButtonStyle"))
                Generator.WriteLine("""></asp:Button>")
            End If
        Else
            Generator.Write(vbTab & vbTab & vbTab & "<asp:Button id=""cmdAdd"" runat=""server"" Visible=""")
            Generator.Write(CStr(colAllListAddNew))
            Generator.Write(""" ToolTip=""Add a new ")
            Generator.Write(escapedDescription)
            Generator.Write(" record to the database"" Text=""")
            Generator.Write(strAddButtonText)
            Generator.Write(""" cssclass=""")
            Generator.Write(Generator.Table.FindCustomParamWithDefault("ListAddButtonStyle", "LongButtonStyle"))
            Generator.WriteLine("""></asp:Button>")
        End If

        Generator.Write(vbTab & vbTab & vbTab & "<asp:Button id=""cmdClear"" runat=""server"" Visible=""")
        Generator.Write(CStr(colAllListClearButton))
        Generator.Write(""" ToolTip=""Clear these search criteria and start afresh"" Text=""")
        Generator.Write(Generator.Table.FindCustomParamWithDefault("ListClearButtonText", "Clear"))
        Generator.Write(""" cssclass=""")
        Generator.Write(Generator.Table.FindCustomParamWithDefault("ListClearButtonStyle", "ButtonStyle"))
        ' causesvalidation is False on Clear so that an invalid date in a criteria box cannot stop
        ' the criteria from being reset.
        Generator.WriteLine(""" causesvalidation=""False""></asp:Button>")
        Generator.Write(vbTab & vbTab & vbTab & "<asp:button id=""cmdExport"" runat=""server"" Visible=""")
        Generator.Write(CStr(colAllListExportCSV))
        Generator.Write(""" cssclass=""")
        Generator.Write(Generator.Table.FindCustomParamWithDefault("ListExportButtonStyle", "LongButtonStyle"))
        Generator.Write(""" Text=""")
        Generator.Write(Generator.Table.FindCustomParamWithDefault("ListExportButtonText", "Export Results"))
        Generator.WriteLine(""" ToolTip=""Export these results to a text file""></asp:button>")
        ' Unlike the other buttons, which are always written with a Visible attribute, the print
        ' button is left out of the markup entirely when its flag is false.
        If colAllListPrintButton Then
            Generator.Write(vbTab & vbTab & vbTab & "<input type=""button"" title=""Print this list"" id=""cmdPrint"" runat=""server"" class=""")
            Generator.Write(Generator.Table.FindCustomParamWithDefault("ListPrintButtonStyle", "ButtonStyle"))
            Generator.Write(""" name=""cmdPrint"" value=""")
            Generator.Write(Generator.Table.FindCustomParamWithDefault("ListPrintButtonText", "Print"))
            Generator.WriteLine("""/>")
        End If
        ' This button toggles the criteria panel on the client through ToggleSearchCriteria, which
        ' the page must provide. Returning the function's result lets it cancel any further click
        ' handling.
        Generator.Write(vbTab & vbTab & vbTab & "<input type=""button"" title=""Show/hide criteria"" onclick=""return ToggleSearchCriteria();"" visible=""")
        Generator.Write(CStr(colAllListFilterButton))
        Generator.WriteLine(""" id=""cmdShowHide"" runat=""server"" class=""LongButtonStyle"" name=""cmdShowHide"" />")
        Generator.Write(Generator.CodePreservationRegion("ExtraButtons"))
        Generator.WriteLine("")
        Generator.WriteLine(vbTab & vbTab & "</td>")
        Generator.WriteLine(vbTab & "</tr>")
        Generator.WriteLine("</table>")
        Generator.WriteLine("<br/>")
        ' Both labels are always present; lblNoResults starts hidden and lblSortText starts
        ' visible for the page to switch at run time.
        Generator.WriteLine("<asp:Label CssClass=""GridInfoNoResults"" id=""lblNoResults"" runat=""server"" visible=""false"">The specified search criteria produces no matches.</asp:Label>")
        Generator.WriteLine("<asp:Label cssclass=""GridInfo"" id=""lblSortText"" runat=""server"" visible=""true"">Clicking on a column heading sorts the table on that column.</asp:Label>")
        Generator.WriteLine("<div id=""GridContainer"" runat=""server"">")
        Generator.Write("<Include:gridpagesizer id=""GridPageSizer1"" runat=""server"" Visible=""")
        ' The page sizer control's visibility comes from ListShowGridSizer, which defaults to
        ' True.
        Generator.Write(CStr(Generator.Table.FindCustomParamBooleanWithDefault("ListShowGridSizer", True)))
        Generator.WriteLine("""></Include:gridpagesizer>")
        ' AutoGenerateColumns is false, so the grid shows only the template columns written below.
        ' Sorting posts each column's SortExpression.
        Generator.WriteLine("<asp:datagrid id=""grid"" runat=""server"" ")
        Generator.WriteLine(vbTab & "AllowPaging=""true"" ")
        Generator.WriteLine(vbTab & "AutoGenerateColumns=""false"" ")
        Generator.WriteLine(vbTab & "PagerStyle-Mode=""NumericPages""  ")
        Generator.WriteLine(vbTab & "cellspacing=""0"" ")
        Generator.WriteLine(vbTab & "cellpadding=""2"" ")
        Generator.WriteLine(vbTab & "AllowSorting=""true"" ")
        Generator.WriteLine(vbTab & "BorderColor=""silver"" BorderWidth=""1px"" BorderStyle=""Solid"" ")
        Generator.WriteLine(vbTab & "Width=""100%"" GridLines=""Horizontal"" cssclass=""GridStyle"">")
        Generator.WriteLine(vbTab & "<HeaderStyle cssclass=""GridHeaderStyle""></HeaderStyle>")
        Generator.WriteLine(vbTab & "<Footerstyle cssclass=""GridFooterStyle""></Footerstyle>")
        Generator.WriteLine(vbTab & "<PagerStyle  cssclass=""GridPagerStyle"" Mode=""NumericPages"" Font-Italic=""false""></PagerStyle>")
        Generator.WriteLine(vbTab & "<ItemStyle cssclass=""GridItemStyle""></ItemStyle>")
        Generator.WriteLine(vbTab & "<AlternatingItemStyle cssclass=""GridAlternatingItemStyle""></AlternatingItemStyle>")
        Generator.WriteLine(vbTab & "<Columns>")
        ' Spacer columns with left and right header styles are written first and last, framing the
        ' data columns, only when border columns are enabled.
        If strShowBorderColumns Then
            Generator.WriteLine(vbTab & vbTab & "<asp:TemplateColumn HeaderText="""" HeaderStyle-CssClass=""GridHeaderStyleLeft"" visible=""True"">")
            Generator.WriteLine(vbTab & vbTab & vbTab & "<ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "&nbsp;")
            Generator.WriteLine(vbTab & vbTab & vbTab & "</ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & "</asp:TemplateColumn>")
        End If
        ' The Action column exists only for tables with a primary key. The edit link appears only
        ' when the table is updatable, the view link always appears, and ListShowActionColumn sets
        ' the column's visibility.
        If Generator.Table.PKColumns.Count > 0 Then
            Generator.Write(vbTab & vbTab & "<asp:TemplateColumn HeaderText=""Action"" visible=""")
            Generator.Write(CStr(Generator.Table.FindCustomParamBooleanWithDefault("ListShowActionColumn", True)))
            Generator.WriteLine(""">")
            Generator.WriteLine(vbTab & vbTab & vbTab & "<ItemTemplate>")
            If boolIsUpdatable Then
                Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<asp:HyperLink id=""hlkEdit"" runat=""server""></asp:HyperLink>")
            End If
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "<asp:HyperLink id=""hlkView"" runat=""server""></asp:HyperLink>")
            Generator.WriteLine(vbTab & vbTab & vbTab & "</ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & "</asp:TemplateColumn>")
        End If

        ' Second pass: every table column produces exactly one template column, visible or hidden,
        ' so the grid's column count is the table's column count plus any action and border
        ' columns.
        For Each objColumn In Generator.Table.Columns
            Dim escapedColumnName As String
            Dim escapedColumnNameCode As String
            Dim blnShowColumnInGrid As Boolean

            ' The header shows the escaped description, while the sort expression uses the escaped
            ' raw column name, so sorting works on the database column rather than its label.
            escapedColumnName = Generator.EscapedXML(objColumn.ColumnName)
            strColumnDisplayType = objColumn.FindCustomParam("ColumnDisplayType")
            strControlType = Generator.GetXMLElement(strColumnDisplayType, "ControlType")
            escapedColumnDescription = Generator.EscapedXML(objColumn.FindCustomParamWithDefault("Description", objColumn.ColumnName))
            Dim columnDateType As String = Generator.GetXMLElement(strColumnDisplayType, "DateControl")
            blnShowColumnInGrid = objColumn.FindCustomParamBooleanWithDefault("ListGrid", True)

            ' The field name used in data binding is escaped for the page language. PageSuffix is
            ' compared in upper case, so "vb" and "VB" both match; any suffix other than VB or CS
            ' leaves the name empty.
            escapedColumnNameCode = ""
            If Generator.Parameters("PageSuffix").ToUpper = "VB" Then
                escapedColumnNameCode = objColumn.ColumnNameEscapedVB
            ElseIf Generator.Parameters("PageSuffix").ToUpper = "CS" Then
                escapedColumnNameCode = objColumn.ColumnNameEscapedCS
            End If
            If boolUseDBMetaData = True Then
                ' Metadata mode shows every column in the grid, ignoring ListGrid.
                blnShowColumnInGrid = True
            End If
            If blnShowColumnInGrid Then
                Generator.Write(vbTab & vbTab & "<asp:TemplateColumn HeaderText=""")
                Generator.Write(escapedColumnDescription)
                Generator.Write(""" SortExpression=""")
                Generator.Write(escapedColumnName)
                Generator.WriteLine(""" visible=""true"">")
            Else
                Generator.Write(vbTab & vbTab & "<asp:TemplateColumn HeaderText=""")
                Generator.Write(escapedColumnDescription)
                Generator.Write(""" SortExpression=""")
                Generator.Write(escapedColumnName)
                Generator.WriteLine(""" visible=""false"">")
            End If
            Generator.WriteLine(vbTab & vbTab & vbTab & "<itemtemplate>")
            ' Date columns bind through DataBinder.Eval with a format string. Time-picker columns
            ' use "{0:HH:mm}". Other dates concatenate Settings.DateFormat inside the binding
            ' expression, so the format is read when the generated page runs, not at generation
            ' time.
            If objColumn.DefaultControlType = "DatePicker" Then
                If columnDateType = "TimePicker" Then
                    Generator.Write(vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lblr")
                    Generator.Write(objColumn.PascalCaseName)
                    Generator.Write(""" EnableViewState=""true"" runat=""server"" Text='<%# DataBinder.Eval(Container.DataItem,""")
                    Generator.Write(escapedColumnNameCode)
                    Generator.WriteLine(""", ""{0:HH:mm}"") %>'></asp:Label>" & vbTab & vbTab & " ")
                Else
                    Generator.Write(vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lblr")
                    Generator.Write(objColumn.PascalCaseName)
                    Generator.Write(""" EnableViewState=""true"" runat=""server"" Text='<%# DataBinder.Eval(Container.DataItem,""")
                    Generator.Write(escapedColumnNameCode)
                    Generator.WriteLine(""", ""{0:"" + Settings.DateFormat + ""}"") %>'></asp:Label>" & vbTab & vbTab & " ")
                End If
            ElseIf objColumn.DataType = "image" Then
                ' Image columns get a 64 by 64 server-side img with an empty src, which the page's
                ' server code is left to set for each row.
                Generator.Write(vbTab & vbTab & vbTab & vbTab & "<img alt=""")
                Generator.Write(escapedColumnDescription)
                Generator.Write(""" runat=""server"" id=""img")
                Generator.Write(objColumn.PascalCaseName)
                Generator.WriteLine(""" width=""64"" height=""64"" style=""border:0px;"" src="""" />")
            Else
                ' Every other column gets an unbound label, lblr<Name>; its text is not bound here
                ' and must be filled per row by the page's server code.
                Generator.Write(vbTab & vbTab & vbTab & vbTab & "<asp:Label id=""lblr")
                Generator.Write(objColumn.PascalCaseName)
                Generator.WriteLine(""" EnableViewState=""true"" runat=""server""></asp:Label>" & vbTab & vbTab & " ")
            End If
            Generator.WriteLine(vbTab & vbTab & vbTab & "</ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & "</asp:TemplateColumn>")
        Next

        ' The closing spacer column mirrors the opening one under the same border-columns test.
        If strShowBorderColumns Then
            Generator.WriteLine(vbTab & vbTab & "<asp:TemplateColumn HeaderText="""" HeaderStyle-CssClass=""GridHeaderStyleRight"" visible=""True"">")
            Generator.WriteLine(vbTab & vbTab & vbTab & "<ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & vbTab & vbTab & "&nbsp;")
            Generator.WriteLine(vbTab & vbTab & vbTab & "</ItemTemplate>")
            Generator.WriteLine(vbTab & vbTab & "</asp:TemplateColumn>")
        End If
        ' These lines close the grid's columns, the grid itself, its container div and the content
        ' block opened near the top.
        Generator.WriteLine(vbTab & "</Columns>")
        Generator.WriteLine("</asp:datagrid>")
        Generator.WriteLine("</div>")
        Generator.WriteLine("</asp:Content>")
    End Sub

End Class
