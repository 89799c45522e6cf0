''' <summary>
''' Reading a received value by the data type names of RCC_Interface.WriteValue.
''' </summary>
Friend Module RCC_Values

    ''' <summary>
    ''' The value of a reply as DataType names it: "Bool" (1 or 0), "Integer", "Long"; any other
    ''' name reads the float, as WriteValue sends it.
    ''' </summary>
    Friend Function ValueOf(ByVal Data As RCC_Interface.RCC_Data, ByVal DataType As String) As Single
        Select Case DataType.ToUpper
            Case ("Bool").ToUpper
                Return IIf(Data.ValueBoolean, 1, 0)
            Case ("Integer").ToUpper
                Return Data.ValueInteger
            Case ("Long").ToUpper
                Return Data.ValueLong
            Case Else
                Return Data.ValueFloat
        End Select
    End Function

End Module
