Imports System.Web

''' <summary>
''' The product's licence check. No licence can be had here, so it answers "unlicensed" to every
''' caller: the program and the web site run as the free version. No key, setting or date passes it.
''' </summary>
Public Class CPPS

    ''' <summary>
    ''' Whether the application is licensed; always False.
    ''' </summary>
    Public Shared Function YesOrNo(ByVal Application As HttpApplicationState) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Whether the application holds the advanced licence; always False.
    ''' </summary>
    Public Shared Function YesOrNoAdvanced(ByVal Application As HttpApplicationState) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The licence's serial number; 0, as no licence is held.
    ''' </summary>
    Public Function GetSerialNr() As Integer
        Return 0
    End Function

    Public Function GetSerialNrDesc() As String
        Return ""
    End Function

    Public Function GetSystemFingerprintFirst10DigitsDesc() As String
        Return ""
    End Function

    Public Function GetDisplayVersion() As String
        Return ""
    End Function

End Class
