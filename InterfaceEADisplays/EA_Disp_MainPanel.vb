Imports InterfacesAndClasses

''' <summary>
''' The panel HomeBase Manager shows for a DIR-TREE folder with DEV-NR E!AC: the serial line of
''' that interface and one EADispModul_KIT129 for each display folder under EA-Displays whose
''' Interface_Name names the interface.
''' </summary>
Public Class EA_Disp_MainPanel

    Private Shared ErrPointer As New ErrorPointer("EA_Disp_MainPanel", "")

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String)
        Try
            ErrPointer.Start()
            Dim Interf As New EA_Disp_Interface
            Interf.Start(IO.Path.Combine(HouseBasePath, "DIR-TREE", Interfacename))

            For Each foldername As String In IO.Directory.GetDirectories(IO.Path.Combine(HouseBasePath, "EA-Displays"))
                ' Each folder has its own Try, so one bad display is reported and the rest load.
                Try
                    Dim HB As New HouseBaseAccess(foldername)
                    If Not HB.ReadBooleanText("Disable", "") Then
                        If HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim AndAlso _
                        HB.ReadText("Interface_Type", "").ToUpper.Trim = "EADispModul_KIT129".ToUpper Then
                            Dim Modul As New EADispModul_KIT129
                            Modul.Dock = DockStyle.Top
                            Me.Controls.Add(Modul)
                            Modul.start(foldername, Interf)
                        End If
                    End If
                Catch ex As Exception
                    ErrPointer.RaiseError("EA_Disp_MainPanel.Start : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                End Try
            Next

        Catch ex As Exception
            ' A missing EA-Displays folder ends here; the panel then stays empty.
            ErrPointer.RaiseError("EA_Disp_MainPanel.Start : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

End Class
