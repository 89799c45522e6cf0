Imports InterfacesAndClasses

''' <summary>
''' The panel HomeBase Manager shows for a DIR-TREE folder whose DEV-NR is FS20: one module
''' control for each FS20 module folder of this interface.
''' </summary>
Public Class FS20_MainPanel

    Private Shared ErrPointer As New ErrorPointer("FS20_MainPanel", "FS20_MainPanel.vb")

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Creates and starts an FS20Modul_StoreA for each folder under Actors\Shutter whose
    ''' Interface_Name is this interface's folder name and whose Interface_Type is FS20Modul_StoreA
    ''' (both compared trimmed and case-insensitive). The FS20 transceiver is not in this library,
    ''' so the modules get no interface object.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String)
        Try
            ErrPointer.Start()
            For Each foldername As String In IO.Directory.GetDirectories(IO.Path.Combine(HouseBasePath, "Actors", "Shutter"))
                ' One bad folder is reported and the loop goes on with the rest.
                Try
                    Dim HB As New HouseBaseAccess(foldername)
                    If HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim AndAlso _
                    HB.ReadText("Interface_Type", "").ToUpper.Trim = "FS20Modul_StoreA".ToUpper Then
                        Dim Modul As New FS20Modul_StoreA
                        Modul.Dock = DockStyle.Top
                        Me.Controls.Add(Modul)
                        Modul.Start(foldername, Nothing)
                    End If
                Catch ex As Exception
                    ErrPointer.RaiseError("FS20_MainPanel.Start : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                End Try
            Next
        Catch ex As Exception
            ' A missing Actors\Shutter folder ends up here.
            ErrPointer.RaiseError("FS20_MainPanel.Start : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

End Class
