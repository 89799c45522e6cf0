Imports Interface_FS20
Imports InterfacesAndClasses

''' <summary>
''' The FS20 address rules and the message formats of FS20HelperClasses. An FS20 house code is two
''' bytes, an address one; each byte is written as four digits 1-4, two bits each, high bits first.
''' The part's resources (padding, separators) are not in the tree and read as empty, so the formats
''' join their fields without them.
''' </summary>
<Collection("X display")>
Public Class HelperTests
    Implements IDisposable

    Private ReadOnly Errors As New List(Of String)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) = Sub(P, Where, N, M, S) Errors.Add(M)

    Public Sub New()
        AddHandler ErrorPointer.ErrorRaised, OnError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler ErrorPointer.ErrorRaised, OnError
    End Sub

    Private Shared Function Bytes(ByVal ParamArray Values As Integer()) As String
        Return New String(Values.Select(Function(V) ChrW(V)).ToArray())
    End Function

    <Theory>
    <InlineData(0, "1111")>
    <InlineData(27, "1234")>
    <InlineData(255, "4444")>
    Public Sub ABytesAddressDigitsAreItsBitPairsPlusOne(ByVal Value As Byte, ByVal Digits As String)
        Assert.Equal(Digits, FS20HelperClasses.Dec2Ads(Value))
    End Sub

    <Fact>
    Public Sub EveryByteComesBackFromItsAddressDigits()
        For Value As Integer = 0 To 255
            Assert.Equal(CByte(Value), FS20HelperClasses.Ads2Dec(FS20HelperClasses.Dec2Ads(CByte(Value))))
        Next
        Assert.Empty(Errors)
    End Sub

    <Theory>
    <InlineData("5111")>
    <InlineData("0111")>
    <InlineData("")>
    Public Sub AddressDigitsOutsideOneToFourGiveAnErrorAndNoAddress(ByVal Digits As String)
        Assert.Throws(Of OverflowException)(Function() FS20HelperClasses.Ads2Dec(Digits))
        Assert.Single(Errors)
    End Sub

    <Fact>
    Public Sub AReceivedMessageShowsItsTypeHouseCodeAddressAndCommand()
        ' Type at 5, house code at 8-9, address at 10; 11 is skipped, the command starts at 12.
        Dim Message As String = Bytes(&H81, &HD, 4, &HD5, 1, 2, &HA0, 1, 228, 27, 0, &H7F, &H11, &H3A)
        Assert.Equal("2" & "4321" & "1234" & "1111" & "11" & "3A", FS20HelperClasses.FormatFS20MessageIn(Message))
    End Sub

    <Fact>
    Public Sub ASentMessageShowsItsTypeHouseCodeAddressAndCommand()
        ' Type at 6, house code at 7-8, address at 9, the command from 10.
        Dim Message As String = Bytes(&H81, &HB, 4, &H6B, 1, 1, 3, 228, 27, 0, &H11, &H3A)
        Assert.Equal("3" & "4321" & "1234" & "1111" & "11" & "3A", FS20HelperClasses.FormatFS20MessageOut(Message))
    End Sub

    <Fact>
    Public Sub AMessageTooShortForItsFieldsGivesNothingAndAnError()
        Assert.Equal("", FS20HelperClasses.FormatFS20MessageIn(Bytes(&H81, &HD, 4, &HD5, 1, 2, &HA0, 1, 228, 27)))
        Assert.Single(Errors)
    End Sub

    <Fact>
    Public Sub ABusMessageIsShownAsHexBytes()
        Assert.Equal("813A11", FS20HelperClasses.FormatBusMessage(Bytes(&H81, &H3A, &H11)))
    End Sub

End Class
