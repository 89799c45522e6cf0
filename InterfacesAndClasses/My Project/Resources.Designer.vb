Namespace My.Resources

    ''' <summary>
    ''' The pictures MediaDisplay draws (resource MediaDisplay). The tree holds no resources, so
    ''' each of them is Nothing.
    ''' </summary>
    Friend Module MediaDisplay

        Friend ReadOnly Property DispPC_Icon_Album() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Icon_Interpret() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Icon_Position() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Icon_Station() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Icon_Text() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Icon_Time() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Crash() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Error() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Error_Red() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Loop() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Loop_Off() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Pause() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Pause_Off() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Play() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Play_Off() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Random() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Sign_Random_Off() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_File() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_Input() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_Load() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_Off() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_Playlist() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property DispPC_Src_Radio() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

    End Module

End Namespace
