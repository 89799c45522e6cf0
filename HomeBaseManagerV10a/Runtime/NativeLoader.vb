Namespace Global.Runtime.ProtectedLoader

    ''' <summary>
    ''' Only the called shape of the program's hidden-string helper, which is not in the tree. It
    ''' decodes nothing: every hidden string reads as an empty string.
    ''' </summary>
    Public NotInheritable Class NativeLoader

        Public Shared Function DecryptString(ByVal Index As Integer) As String
            Return String.Empty
        End Function

    End Class

End Namespace
