' Stands for Welsavel.LangLib, the language library of the outside library Welsavel, which can't be
' had here. The RenleVex TS RGB dimmer (221) reads its property names and its address-letter range
' from it by number. Only that call is here; the texts are not in the sources, so every number
' gives an empty string.

Namespace Welsavel

    Public NotInheritable Class LangLib

        ''' <summary>
        ''' The text with the given number in the current language: here always "".
        ''' </summary>
        Public Shared Function GetText(ByVal Number As Integer) As String
            Return ""
        End Function

    End Class

End Namespace
