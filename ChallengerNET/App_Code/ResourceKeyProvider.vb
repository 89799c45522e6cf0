Namespace ResourceKeyProvider

    ''' <summary>
    ''' Only the called shape of the hidden-string helper of My.Resources (206), which is not in the
    ''' tree. It decodes nothing: every hidden string reads as an empty string.
    ''' </summary>
    Public NotInheritable Class StringTable

        Public Shared Function GetString(ByVal Index As Integer) As String
            Return String.Empty
        End Function

    End Class

End Namespace
