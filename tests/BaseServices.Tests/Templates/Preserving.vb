''' <summary>
''' Writes a form element wrapped around the text of the ExtraButtons code preservation region, with
''' a line break after the region.
''' </summary>
Public Class Template
    Public Sub GenerateCode(ByRef Generator As PelnoBex.BaseServices.Generator.BaseGenerator)
        Generator.WriteLine("<form>")
        Generator.Write(Generator.CodePreservationRegion("ExtraButtons"))
        Generator.WriteLine("")
        Generator.WriteLine("</form>")
    End Sub
End Class
