Namespace My.Resources

    ''' <summary>
    ''' The strings FS20HelperClasses reads from the part's resources. The tree holds no resources,
    ''' so each of them is empty.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property Ads2Dec_Function() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property Ads2Dec_Function2() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property Dec2Ads_Function() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Blank() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Element2() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Element3() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Module() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Separator() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Zero() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Zero2() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Zero3() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Zero4() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FS20HelperClasses_Zero5() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FormatBusMessage_Function() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FormatFS20MessageIn_Function() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property FormatFS20MessageOut_Function() As String
            Get
                Return ""
            End Get
        End Property

    End Module

End Namespace
