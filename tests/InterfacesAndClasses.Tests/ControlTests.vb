<Collection("X display")>
Public Class ControlTests

    Private Shared Function Draw(ByVal Control As Control) As Bitmap
        Dim Picture As New Bitmap(Control.Width, Control.Height)
        Control.DrawToBitmap(Picture, New Rectangle(0, 0, Control.Width, Control.Height))
        Return Picture
    End Function

    <Fact>
    Public Sub LedShowsItsColourWhenOnAndADarkShadeOfItWhenOff()
        Using Led As New LED()
            Led.Size = New Size(36, 16)
            Led.LEDColor = Color.Red
            Led.LEDText = "Err"

            Led.LEDValue = True
            Dim LitColour As Color
            Using Picture As Bitmap = Draw(Led)
                LitColour = Picture.GetPixel(8, 8)
            End Using
            Led.LEDValue = False
            Dim DarkColour As Color
            Using Picture As Bitmap = Draw(Led)
                DarkColour = Picture.GetPixel(8, 8)
            End Using

            Assert.Equal(Color.Red.ToArgb(), LitColour.ToArgb())
            Assert.Equal(LitColour.GetHue(), DarkColour.GetHue())
            Assert.InRange(DarkColour.GetBrightness(), 0.05F, LitColour.GetBrightness() / 2)
        End Using
    End Sub

    <Fact>
    Public Sub HorizontalProgressFillsTheValuesShareOfTheRangeFromTheLeft()
        Using Bar As New InterfacesAndClasses.Progress()
            Bar.Size = New Size(100, 10)
            Bar.ProgressForeColor = Color.White
            Bar.ProgressBackColor = Color.Gray
            Bar.ProgressMinValue = 100
            Bar.ProgressMaxValue = 300
            Bar.ProgressValue = 150

            Using Picture As Bitmap = Draw(Bar)
                Assert.Equal(Color.White.ToArgb(), Picture.GetPixel(23, 5).ToArgb())
                Assert.Equal(Color.Gray.ToArgb(), Picture.GetPixel(27, 5).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub VerticalProgressFillsFromTheBottom()
        Using Bar As New InterfacesAndClasses.Progress()
            Bar.Size = New Size(10, 100)
            Bar.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
            Bar.ProgressForeColor = Color.White
            Bar.ProgressBackColor = Color.Gray
            Bar.ProgressMinValue = 0
            Bar.ProgressMaxValue = 255
            Bar.ProgressValue = 51

            Using Picture As Bitmap = Draw(Bar)
                Assert.Equal(Color.White.ToArgb(), Picture.GetPixel(5, 82).ToArgb())
                Assert.Equal(Color.Gray.ToArgb(), Picture.GetPixel(5, 78).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TriggerFormHostsOneControlPerTriggerFolder()
        Dim Root As String = Path.Combine(Path.GetTempPath(), "IAC-Triggers-" & Guid.NewGuid().ToString("N"))
        Try
            Dim Node As String = Path.Combine(Root, "Weather")
            Call New HouseBaseAccess(Path.Combine(Node, "Triggers", "Rain")).WriteText("Description", "Rain started")
            Call New HouseBaseAccess(Path.Combine(Node, "Triggers", "Wind")).WriteText("Description", "Wind above limit")
            Call New HouseBaseAccess(Path.Combine(Node, "Triggers")).WriteText("Note", "not a trigger")

            Using Form As New Trigger_Form()
                Form.InitTriggers(New HouseBaseAccess(Node))

                Dim Titles As String() = Form.Controls.Find("TXTopLabel", True).Select(Function(Label) Label.Text).ToArray()
                Assert.Equal({"Rain started", "Wind above limit"}, Titles)
            End Using
        Finally
            Directory.Delete(Root, True)
        End Try
    End Sub

    <Fact>
    Public Sub AWeatherTriggerRunsItsProgramOnceItsValueCrossesTheRule()
        Dim Root As String = Path.Combine(Path.GetTempPath(), "IAC-Storm-" & Guid.NewGuid().ToString("N"))
        Try
            Dim Station As String = Path.Combine(Root, "Sensors", "Meteo", "Station")
            Dim Awning As New HouseBaseAccess(Path.Combine(Root, "Actors", "Relais", "Awning"))
            Awning.WriteText("ProcValue", "0")
            Dim Values As New HouseBaseAccess(Path.Combine(Station, "Values"))
            Values.WriteText("Wind", "20")
            Dim Storm As New HouseBaseAccess(Path.Combine(Station, "Triggers", "Storm"))
            Storm.WriteText("Rule", "VALUE > 40")
            Storm.WriteText("Value", "Wind")
            Storm.WriteText("Prg", "RelaisOn ""Awning""")
            GlobalParameters.HousBaseRoot = Root
            GlobalParameters.ScriptRunner = New Global.ScriptRunner.ScriptRunnerService()

            Using Form As New Trigger_Form()
                Form.InitTriggers(New HouseBaseAccess(Station))
                ' The first check (every 3 s) finds the wind below the rule.
                PumpUntil(Function() False, 3500)
                Assert.Equal("0", Awning.ReadText("ProcValue", ""))

                Values.WriteText("Wind", "60")
                PumpUntil(Function() Awning.ReadText("ProcValue", "") = "1", 8000)
                Assert.Equal("1", Awning.ReadText("ProcValue", ""))
                Assert.Equal("true", Storm.ReadText("Activated", ""))
            End Using
        Finally
            Directory.Delete(Root, True)
        End Try
    End Sub

    Private Shared Sub PumpUntil(ByVal Done As Func(Of Boolean), ByVal Milliseconds As Integer)
        Dim Deadline As DateTime = DateTime.Now.AddMilliseconds(Milliseconds)
        While Not Done() AndAlso DateTime.Now < Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

End Class
