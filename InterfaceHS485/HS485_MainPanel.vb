Imports InterfacesAndClasses

''' <summary>
''' The panel HomeBase Manager shows for a DIR-TREE folder whose DEV-NR is HS485: the serial line of
''' that interface and one HS485Modul_DimmerA for each dimmer folder under Actors\Dimmer whose
''' Interface_Name names the interface.
''' </summary>
Public Class HS485_MainPanel

    Private Shared ErrPointer As New ErrorPointer("HS485_MainPanel", "HS485_MainPanel.vb")

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Interface_Name and Interface_Type are compared trimmed and case-insensitive.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String)
        Try
            ErrPointer.Start()
            Dim Interf As New HS485_Interface
            Interf.Start(IO.Path.Combine(HouseBasePath, "DIR-TREE", Interfacename))

            For Each foldername As String In IO.Directory.GetDirectories(IO.Path.Combine(HouseBasePath, "Actors", "Dimmer"))
                ' One bad folder is reported and the loop goes on with the rest.
                Try
                    Dim HB As New HouseBaseAccess(foldername)
                    If HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim AndAlso _
                    HB.ReadText("Interface_Type", "").ToUpper.Trim = "HS485Modul_DimmerA".ToUpper Then
                        Dim Modul As New HS485Modul_DimmerA
                        Modul.Dock = DockStyle.Top
                        Me.Controls.Add(Modul)
                        Modul.Start(foldername, Interf)
                    End If
                Catch ex As Exception
                    ErrPointer.RaiseError("HS485_MainPanel.Start : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                End Try
            Next
        Catch ex As Exception
            ' A missing Actors\Dimmer folder ends up here; the panel then stays empty.
            ErrPointer.RaiseError("HS485_MainPanel.Start : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

End Class
