Imports InterfacesAndClasses

''' <summary>
''' The panel HomeBase Manager shows for a DIR-TREE folder whose DEV-NR is RENLEVEX-LAN or
''' RENLEVEX-TEST-STATION: the RenleVex TS interface (the link to the device) and one module
''' control for each module folder of this interface.
''' </summary>
Public Class RenleVexTS_MainPanel

    Private Shared ErrPointer As New ErrorPointer("RenleVexTS_MainPanel", "RenleVexTS_MainPanel.vb")

    ''' <summary>
    ''' The folders, under the data root, that hold the module folders of a RenleVex TS interface.
    ''' </summary>
    Private Shared ReadOnly ModuleFolders As String()() = {
        New String() {"Actors", "Dimmer"},
        New String() {"Actors", "Shutter"},
        New String() {"Meteo"}}

    Private Interf As RenleVexTS_Interface

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds the interface, started on the DIR-TREE folder of this interface with the DEVICE entry
    ''' as its link type (e.g. "TCP/IP"), then creates and starts a module for each module folder
    ''' whose Interface_Name is this interface's folder name and whose Interface_Type names a
    ''' module type of this library (both compared trimmed and case-insensitive; folders with
    ''' Disable set are left out). Each module gets the interface to register its registers with.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String, ByVal Device As String)
        Try
            ErrPointer.Start()
            Interf = New RenleVexTS_Interface
            Interf.Dock = DockStyle.Top
            Me.Controls.Add(Interf)
            Interf.Start(IO.Path.Combine(HouseBasePath, "DIR-TREE", Interfacename), Device)

            For Each Folder As String() In ModuleFolders
                Dim Parent As String = IO.Path.Combine(HouseBasePath, IO.Path.Combine(Folder))
                If Not IO.Directory.Exists(Parent) Then Continue For
                For Each foldername As String In IO.Directory.GetDirectories(Parent)
                    ' One bad folder is reported and the loop goes on with the rest.
                    Try
                        Dim HB As New HouseBaseAccess(foldername)
                        If Not HB.ReadBooleanText("Disable", "") AndAlso
                            HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim Then
                            Dim Modul As Control = NewModule(HB.ReadText("Interface_Type", "").ToUpper.Trim)
                            If Modul IsNot Nothing Then
                                Modul.Dock = DockStyle.Top
                                Me.Controls.Add(Modul)
                                Modul.BringToFront()
                                CType(Modul, InterfacesAndClasses2.ModuleFilter.IModule).Start(foldername, CObj(Interf))
                            End If
                        End If
                    Catch ex As Exception
                        ErrPointer.RaiseError("RenleVexTS_MainPanel.Start : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                    End Try
                Next
            Next
        Catch ex As Exception
            ErrPointer.RaiseError("RenleVexTS_MainPanel.Start : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' A new module control of the given (upper-cased) type, or Nothing for a type this library
    ''' does not hold.
    ''' </summary>
    Private Shared Function NewModule(ByVal InterfaceType As String) As Control
        Select Case InterfaceType
            Case "RenleVexTS_DimmerA".ToUpper : Return New RenleVexTS_DimmerA
            Case "RenleVexTS_RGBColorDimmerA".ToUpper : Return New RenleVexTS_RGBColorDimmerA
            Case "RenleVexTS_Store_Smpl_A".ToUpper : Return New RenleVexTS_Store_Smpl_A
            Case "RenleVexTS_Store_Smpl_Xt".ToUpper : Return New RenleVexTS_Store_Smpl_Xt
            Case "RenleVex_TS_Wetter_A".ToUpper : Return New RenleVex_TS_Wetter_A
        End Select
        Return Nothing
    End Function

End Class
