Imports System.Reflection

''' <summary>
''' The RalneTo panel (222) as the manager starts it for the sample's ralneTo folder, on a copy of
''' the sample data root beside it (the settings beside the manager name ./HouseBase): the sample's
''' BradeTix switch lists its UI panels, button icons, panel graphics and media folders.
''' The data root is a shared setting, so these run alone.
''' </summary>
<CollectionDefinition("Sample BradeTix", DisableParallelization:=True)>
Public Class SampleBradeTixCollection
    Implements ICollectionFixture(Of XDisplayFixture)
End Class

<Collection("Sample BradeTix")>
Public Class SampleBradeTixTests

    Private Shared Function Listed(ByVal Switch As Object, ByVal List As String) As String()
        Return CType(Switch.GetType().GetField(List, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Switch), ArrayList).Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub TheSwitchListsTheSamplesPanelsIconsAndGraphicsWithNoError()
        Dim Sample As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SampleHouseBase")
        Dim Run As String = Path.Combine(Path.GetTempPath(), "SampleBradeTix-" & Guid.NewGuid().ToString("N"))
        For Each File As String In Directory.GetFiles(Sample, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(Path.GetDirectoryName(Run & "/HouseBase" & File.Substring(Sample.Length)))
            IO.File.Copy(File, Run & "/HouseBase" & File.Substring(Sample.Length))
        Next
        ' The errors the start raises on this thread (the manager lists them).
        Dim Starter As Threading.Thread = Threading.Thread.CurrentThread
        Dim Errors As New List(Of String)
        Dim OnError As Action(Of InterfacesAndClasses.ErrorPointer, String, Integer, String, String) =
            Sub(Pointer, Where, Number, Message, Source)
                If Threading.Thread.CurrentThread Is Starter Then Errors.Add(Pointer.DisplayName & " " & Where & " " & Message)
            End Sub
        Dim SavedRoot As String = InterfacesAndClasses.GlobalParameters.HousBaseRoot
        Dim SavedFolder As String = Environment.CurrentDirectory
        AddHandler InterfacesAndClasses.ErrorPointer.ErrorRaised, OnError
        Try
            Environment.CurrentDirectory = Run
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = "./HouseBase"
            Dim Panel As New Interface_RalneTo.ralneToMainPanel()
            Panel.Start("./HouseBase", "ralneTo")

            Dim Switch As Interface_RalneTo.bradeTix_4D = Panel.Controls.OfType(Of Interface_RalneTo.bradeTix_4D)().Single()
            Assert.Empty(Errors)
            Assert.Equal({"Hall"}, Listed(Switch, "houseFolders"))
            Assert.Equal({"Light"}, Listed(Switch, "fileNames"))
            Assert.Equal({"Light"}, Listed(Switch, "lightLog"))
        Finally
            RemoveHandler InterfacesAndClasses.ErrorPointer.ErrorRaised, OnError
            Environment.CurrentDirectory = SavedFolder
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = SavedRoot
            Directory.Delete(Run, True)
        End Try
    End Sub

End Class
