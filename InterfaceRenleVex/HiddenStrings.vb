Namespace ResourceLookup

    ''' <summary>
    ''' The modules read their texts (names, fonts, captions, entry names) from a hidden string
    ''' table by number. The table is not in the sources and is not decoded: every number gives "".
    ''' </summary>
    Friend NotInheritable Class LocalizedStrings

        Friend Shared Function GetString(ByVal Number As Integer) As String
            Return ""
        End Function

    End Class

End Namespace
