Option Strict Off
Option Explicit On

Public Class FS20HelperClasses

    Private Shared ErrHandler As New InterfacesAndClasses.ErrorPointer(My.Resources.FS20HelperClasses, My.Resources.FS20HelperClasses_Module)

    ''' <summary>
    ''' Formats the received serial port message in a human and computer readable format
    ''' </summary>
    ''' <param name="Message">binary serial port message</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function FormatFS20MessageIn(ByVal Message As String) As String
        Try
            Dim CharArray() As Char
            Dim i As Integer
            Dim New_Msg As String

            'Create CharArray
            New_Msg = ""
            ' The message needs at least 11 characters (index 10) or indexing throws; the error is
            ' reported and "" is returned.
            CharArray = Message.ToCharArray

            ' Right(..., 2) keeps the last two characters, padding a one-digit hex value with the
            ' prefix resource.
            New_Msg = Right(My.Resources.FS20HelperClasses_Zero & Hex(Asc(CharArray(5))), 2) & My.Resources.FS20HelperClasses_Blank

            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(8)))
            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(9))) & My.Resources.FS20HelperClasses_Element2
            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(10))) & My.Resources.FS20HelperClasses_Element3

            ' Payload starts at index 12; index 11 is skipped. The separator goes only between
            ' bytes, never after the last.
            For i = 12 To CharArray.Length - 1
                New_Msg = New_Msg & Right(My.Resources.FS20HelperClasses_Zero2 & Hex(Asc(CharArray(i))), 2)
                If i < CharArray.Length - 1 Then
                    New_Msg = New_Msg & My.Resources.FS20HelperClasses_Separator
                End If
            Next

            Return New_Msg

        Catch ex As Exception
            ErrHandler.RaiseError(My.Resources.FormatFS20MessageIn_Function, Err.Number, ex.ToString, ex.Source)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Formats the sent serial port message in a human and computer readable format
    ''' </summary>
    ''' <param name="Message">binary serial port message</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function FormatFS20MessageOut(ByVal Message As String) As String
        Try
            Dim CharArray() As Char
            Dim i As Integer
            Dim New_Msg As String

            'Create CharArray
            New_Msg = ""
            ' The outgoing layout differs: the field comes from index 6, the address from 7-9, and
            ' the payload starts at 10, so at least 10 characters are needed.
            CharArray = Message.ToCharArray

            New_Msg = Right(My.Resources.FS20HelperClasses_Zero3 & Hex(Asc(CharArray(6))), 2) & My.Resources.FS20HelperClasses_Blank

            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(7)))
            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(8))) & My.Resources.FS20HelperClasses_Element2
            New_Msg = New_Msg & Dec2Ads(Asc(CharArray(9))) & My.Resources.FS20HelperClasses_Element3

            For i = 10 To CharArray.Length - 1
                New_Msg = New_Msg & Right(My.Resources.FS20HelperClasses_Zero4 & Hex(Asc(CharArray(i))), 2)
                If i < CharArray.Length - 1 Then
                    New_Msg = New_Msg & My.Resources.FS20HelperClasses_Separator
                End If
            Next

            Return New_Msg

        Catch ex As Exception
            ErrHandler.RaiseError(My.Resources.FormatFS20MessageOut_Function, Err.Number, ex.ToString, ex.Source)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Turns a binary FS20 address into its four-digit form (each digit 1 - 4)
    ''' </summary>
    ''' <param name="Ads">binary FS20 address</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function Dec2Ads(ByVal Ads As Byte) As String
        'decodes a FS20 sender/receiver address
        Try
            Dim AdsString As String = ""

            ' Each two-bit field maps to one digit 1-4, high bits first; e.g. byte 27 (00 01 10
            ' 11) gives "1234". The masked value is an exact multiple of the divisor, so "/"
            ' yields a whole number and CStr adds no decimal part.
            AdsString = AdsString & CStr((Ads And 192) / 64 + 1)
            AdsString = AdsString & CStr((Ads And 48) / 16 + 1)
            AdsString = AdsString & CStr((Ads And 12) / 4 + 1)
            AdsString = AdsString & CStr((Ads And 3) + 1)
            Return AdsString

        Catch ex As Exception
            ErrHandler.RaiseError(My.Resources.Dec2Ads_Function, Err.Number, ex.ToString, ex.Source)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Turns a four-digit FS20 address (each digit 1 - 4) into its binary form
    ''' </summary>
    ''' <param name="Ads">device number</param>
    ''' <returns>binary FS20 address</returns>
    ''' <remarks></remarks>
    Public Shared Function Ads2Dec(ByVal Ads As String) As Byte
        'encodes a FS20 sender/receiver address
        Try
            Dim ads_Renamed As Byte = 0
            ' Inverse of Dec2Ads; e.g. "1234" gives 0*64 + 1*16 + 2*4 + 3 = 27. A digit outside
            ' 1-4 or a missing one (Val gives 0) puts the sum outside 0-255, so the Byte
            ' conversion throws.
            ads_Renamed = ads_Renamed + (Val(Mid(Ads, 1, 1)) - 1) * 64
            ads_Renamed = ads_Renamed + (Val(Mid(Ads, 2, 1)) - 1) * 16
            ads_Renamed = ads_Renamed + (Val(Mid(Ads, 3, 1)) - 1) * 4
            ads_Renamed = ads_Renamed + (Val(Mid(Ads, 4, 1)) - 1) * 1
            Return ads_Renamed
        Catch ex As Exception
            ' After the error is reported the exception is passed on, since every Byte is a valid address.
            ErrHandler.RaiseError(My.Resources.Ads2Dec_Function + Ads + My.Resources.Ads2Dec_Function2, Err.Number, ex.ToString, ex.Source)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Formats a BusMessage with an 'human' readable format
    ''' </summary>
    ''' <param name="Message">Message to be converted</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function FormatBusMessage(ByVal Message As String) As String
        Try
            Dim CharArray() As Char
            Dim i As Integer
            Dim New_Msg As String

            'Create CharArray
            New_Msg = ""
            CharArray = Message.ToCharArray

            ' An empty message skips the loop and returns "".
            For i = 0 To CharArray.Length - 1
                New_Msg = New_Msg & Right(My.Resources.FS20HelperClasses_Zero5 & Hex(Asc(CharArray(i))), 2)
                If i < CharArray.Length - 1 Then
                    New_Msg = New_Msg & My.Resources.FS20HelperClasses_Separator
                End If
            Next

            Return New_Msg

        Catch ex As Exception
            ErrHandler.RaiseError(My.Resources.FormatBusMessage_Function, Err.Number, ex.ToString, ex.Source)
            Return ""
        End Try
    End Function

End Class
