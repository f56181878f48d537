Imports PelnoBex.BaseServices.Generator

Public Class Template
    ''' <summary>
    ''' Writes the NameSpace parameter as a Namespace line, then an unended line holding the Missing
    ''' parameter and a trailing tab.
    ''' </summary>
    Public Sub GenerateCode(ByRef Generator As BaseGenerator)
        Generator.WriteLine("Namespace " & Generator.Parameters("NameSpace"))
        Generator.Write("' " & Generator.Parameters("Missing") & "end" & vbTab)
    End Sub
End Class
