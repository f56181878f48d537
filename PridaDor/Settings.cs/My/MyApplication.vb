' Supplies an empty constructor for the application class in the My namespace.
Namespace My
    Partial Friend Class MyApplication

        Public Sub New()
        End Sub

    End Class
End Namespace
