''' <summary>
''' Writes partial text, then aborts generation by throwing GenerateAbortException with the message
''' no primary key.
''' </summary>
Public Class Template
    Public Sub GenerateCode(ByRef Generator As PelnoBex.BaseServices.Generator.BaseGenerator)
        Generator.Write("partial text")
        Throw New PelnoBex.BaseServices.Generator.GenerateAbortException("no primary key")
    End Sub
End Class
