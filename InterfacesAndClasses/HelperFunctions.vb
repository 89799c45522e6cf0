''' <summary>
''' Small helpers of the web pages.
''' </summary>
Public Class HelperFunctions

    ''' <summary>
    ''' Starts the program with the arguments, without a window, and does not wait for it.
    ''' </summary>
    Public Shared Sub CallProcess(ByVal FileName As String, ByVal Arguments As String)
        Dim Info As New ProcessStartInfo(FileName, Arguments)
        Info.CreateNoWindow = True
        Info.UseShellExecute = False
        Process.Start(Info)
    End Sub

    ''' <summary>
    ''' The name with the characters a file name cannot hold replaced (HouseBaseNode.MakeCompatibleFilename).
    ''' </summary>
    Public Shared Function MakeCompatibleFileName(ByVal Name As String) As String
        Return HouseBaseData.HouseBaseNode.MakeCompatibleFilename(Name)
    End Function

End Class
