''' <summary>
''' The RalneTo panel (222) as the manager starts it for the sample's ralneTo folder, on a copy of
''' the sample data root: the sample's BradeTix switch finds the panel list Visualisation/UI-Panels.
''' The data root is a shared setting, so these run alone.
''' </summary>
<CollectionDefinition("Sample BradeTix", DisableParallelization:=True)>
Public Class SampleBradeTixCollection
    Implements ICollectionFixture(Of XDisplayFixture)
End Class

<Collection("Sample BradeTix")>
Public Class SampleBradeTixTests

    Private Class RecordingListener
        Inherits TraceListener

        Public ReadOnly Lines As New List(Of String)

        Public Overrides Sub Write(ByVal Message As String)
            SyncLock Lines
                Lines.Add(Message)
            End SyncLock
        End Sub

        Public Overrides Sub WriteLine(ByVal Message As String)
            Write(Message)
        End Sub
    End Class

    <Fact>
    Public Sub TheSwitchFindsThePanelListOfTheSample()
        Dim Sample As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SampleHouseBase")
        Dim Root As String = Path.Combine(Path.GetTempPath(), "SampleBradeTix-" & Guid.NewGuid().ToString("N"))
        For Each File As String In Directory.GetFiles(Sample, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(Path.GetDirectoryName(Root & File.Substring(Sample.Length)))
            IO.File.Copy(File, Root & File.Substring(Sample.Length))
        Next
        Dim Listener As New RecordingListener()
        Dim Saved As String = InterfacesAndClasses.GlobalParameters.HousBaseRoot
        Trace.Listeners.Add(Listener)
        Try
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = Root
            Dim Panel As New Interface_RalneTo.ralneToMainPanel()
            Panel.Start(Root, "ralneTo")

            Assert.NotEmpty(Panel.Controls.OfType(Of Interface_RalneTo.bradeTix_4D)())
            SyncLock Listener.Lines
                Assert.DoesNotContain(Listener.Lines, Function(Line) Line.Contains("UI-Panels"))
            End SyncLock
        Finally
            Trace.Listeners.Remove(Listener)
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = Saved
            Directory.Delete(Root, True)
        End Try
    End Sub

End Class
