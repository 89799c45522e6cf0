Namespace StringCatalog

    ''' <summary>
    ''' The part's hidden-string lookup, declared in the shape its callers use. The strings are not
    ''' to be had: every number gives an empty string.
    ''' </summary>
    Friend NotInheritable Class LookupTable

        Friend Shared Function GetString(ByVal n As Integer) As String
            Return ""
        End Function

    End Class

End Namespace
