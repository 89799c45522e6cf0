Namespace ClassShare

    ''' <summary>
    ''' Display names the modules give their error pointers, one per module type. The texts are
    ''' not in the sources; each name gives an empty string.
    ''' </summary>
    Public NotInheritable Class ML

        Public Shared ReadOnly Property HAU_LightD_TS As String
            Get
                Return ""
            End Get
        End Property

        Public Shared ReadOnly Property Modul_RGB_Dim_TS_A As String
            Get
                Return ""
            End Get
        End Property

    End Class

End Namespace
