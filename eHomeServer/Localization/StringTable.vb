Namespace Localization

    ''' <summary>
    ''' Only the called shape of the part's hidden-string helper, which is not in the tree. It
    ''' decodes nothing: every hidden string reads as an empty string.
    ''' </summary>
    Public NotInheritable Class StringTable

        Public Shared Function GetString(ByVal Index As Integer) As String
            Return String.Empty
        End Function

    End Class

End Namespace
