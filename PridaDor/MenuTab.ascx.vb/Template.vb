''' <summary>
''' Emits, through the generator's Write and WriteLine calls, the Visual Basic source of a
''' code-behind class for a MenuTab user control. GenerateCode writes a comment header filled from
''' the generator's parameters and today's date, then the imports, a namespace named by the
''' "Namespace" parameter, and the class body. The emitted file follows the order of the calls, so
''' moving a call moves its text in the output.
''' </summary>
Public Class Template  
    Public Sub GenerateCode(ByRef Generator As PelnoBex.SchemaHandler.SchemaHandlerADO.SchemaGenerator)
        Dim Username As String
        ' Appending 20 spaces and keeping the first 20 characters fixes the name at exactly 20
        ' columns. For example, "ann" becomes "ann" plus 17 spaces, and a 25-character name is cut
        ' to 20, so "Initial release" stays aligned under its heading.
        Username = Generator.Parameters("UserName") & Space(20)
        Username = Username.Substring(0, 20)
        Generator.WriteLine("' ===============================================================================") 
        Generator.WriteLine("' Class Name:   MenuTab") 
        Generator.WriteLine("'") 
        Generator.Write("' Project Name: ") 
        Generator.Write(Generator.Parameters("SystemDescription")) 
		' This ends the line that the two Write calls above started.
		Generator.WriteLine("") 
        Generator.WriteLine("'") 
        Generator.WriteLine("' Description:  MenuTab code behind file. This usercontrol allows the vertical menu to be hidden") 
        Generator.WriteLine("' ===============================================================================") 
        Generator.WriteLine("'") 
        Generator.WriteLine("' Date         Build#  By                   Modifications") 
        Generator.WriteLine("' ===============================================================================") 
        Generator.Write("' ") 
        Generator.Write(Date.Today.ToString("dd-MMM-yyyy")) 
        Generator.Write("          ") 
        Generator.Write(Username) 
        Generator.WriteLine(" Initial release") 
        Generator.WriteLine("'") 
        Generator.WriteLine("' ===============================================================================") 
        Generator.WriteLine("Imports System ") 
        Generator.WriteLine("Imports System.Data ") 
        Generator.WriteLine("Imports System.Drawing ") 
        Generator.WriteLine("Imports System.Web ") 
        Generator.WriteLine("Imports System.Web.UI.WebControls ") 
        Generator.WriteLine("Imports System.Web.UI.HtmlControls ") 
        Generator.Write("Namespace ") 
        Generator.Write(Generator.Parameters("Namespace")) 
        Generator.WriteLine("") 
        Generator.WriteLine("") 
        Generator.WriteLine(" Public Class MenuTab ") 
        Generator.WriteLine(" Inherits System.Web.UI.UserControl ") 
        Generator.WriteLine("   Protected hdnTreePanelState As System.Web.UI.HtmlControls.HtmlInputHidden ") 
        Generator.WriteLine("   Protected imgTreePanelToggle As System.Web.UI.WebControls.Image ") 
        Generator.WriteLine("") 
        Generator.WriteLine("   Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) ") 
        Generator.WriteLine("     If Not Page.IsPostBack Then ") 
        ' Doubled quotes inside these literals come out as single quotes in the generated code.
        Generator.WriteLine("       hdnTreePanelState.Value = ""block"" ") 
        Generator.WriteLine("     End If ") 
        ' In the emitted Page_Load, a first request stores "block". A "block" or empty value then
        ' gets the hide image, and any other value gets the show image.
        Generator.WriteLine("     If hdnTreePanelState.Value = ""block"" OrElse hdnTreePanelState.Value = """" Then ") 
        Generator.WriteLine("       imgTreePanelToggle.ImageUrl = Settings.GetImageDirForUserControl + ""/shims/hideshimblue.gif"" ") 
        Generator.WriteLine("     Else ") 
        Generator.WriteLine("       imgTreePanelToggle.ImageUrl = Settings.GetImageDirForUserControl + ""/shims/showshimblue.gif"" ") 
        Generator.WriteLine("     End If ") 
        ' The script names literal client IDs, so it finds its elements only when the control is
        ' rendered as MenuTab1 inside PageHeader1.
        Generator.WriteLine("     imgTreePanelToggle.Attributes.Add(""onclick"", ""ShowHidePanel('PageHeader1_pnlTreeMenu', 'PageHeader1_MenuTab1_imgTreePanelToggle');"") ") 
        Generator.WriteLine("   End Sub ") 
        Generator.WriteLine("") 
        Generator.WriteLine("   Protected Overloads Overrides Sub OnInit(ByVal e As EventArgs) ") 
        ' The emitted OnInit calls InitializeComponent before the base OnInit, which attaches
        ' Page_Load to the Load event before that event is raised.
        Generator.WriteLine("     InitializeComponent ") 
        Generator.WriteLine("     MyBase.OnInit(e) ") 
        Generator.WriteLine("   End Sub ") 
        Generator.WriteLine("") 
        Generator.WriteLine("   Private Sub InitializeComponent() ") 
        Generator.WriteLine("     AddHandler Me.Load, AddressOf Me.Page_Load ") 
        Generator.WriteLine("   End Sub ") 
        Generator.WriteLine(" End Class ") 
        Generator.WriteLine("End Namespace")
    End Sub 
  End Class
