''' <summary>
''' Writes the value of UndeclaredName, a name this template never declares or imports.
''' </summary>
Public Class Template
    Public Sub GenerateCode(ByRef Generator As PelnoBex.BaseServices.Generator.BaseGenerator)
        Generator.Write(UndeclaredName)
    End Sub
End Class
