Public Class StringFunctions

    'The characters of s in reverse order
    Public Shared Function Reverse(ByVal s As String) As String
        Return StrReverse(s)
    End Function

End Class
