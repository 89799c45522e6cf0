Imports InterfacesAndClasses

''' <summary>
''' The panel HomeBase Manager shows for a DIR-TREE folder whose DEV-NR is RENLEVEX: the RenleVex
''' interface (the link to the bus) and one module control for each module folder of this
''' interface.
''' </summary>
Public Class RenleVex_MainPanel

    Private Shared ErrPointer As New ErrorPointer("RenleVex_MainPanel", "RenleVex_MainPanel.vb")

    ''' <summary>
    ''' The folders, under the data root, that hold the module folders of a RenleVex interface.
    ''' </summary>
    Private Shared ReadOnly ModuleFolders As String()() = {
        New String() {"Meteo"},
        New String() {"Actors", "Shutter"}}

    Private Interf As RenleVex_Interface

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds the interface, started on the DIR-TREE folder of this interface with its DEVICE entry
    ''' as the link type, then creates and starts a module for each module folder whose
    ''' Interface_Name is this interface's folder name and whose Interface_Type names a module
    ''' type of this library (both compared trimmed and case-insensitive; folders with Disable set
    ''' are left out). Each module gets the interface to register its receivers with.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String)
        Try
            ErrPointer.Start()
            Dim Node As String = IO.Path.Combine(HouseBasePath, "DIR-TREE", Interfacename)
            Interf = New RenleVex_Interface
            Interf.Dock = DockStyle.Top
            Me.Controls.Add(Interf)
            Interf.Start(Node, New HouseBaseAccess(Node).ReadText("DEVICE", "").ToUpper.Trim)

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
                        ErrPointer.RaiseError("RenleVex_MainPanel.Start : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                    End Try
                Next
            Next
        Catch ex As Exception
            ErrPointer.RaiseError("RenleVex_MainPanel.Start : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' A new module control of the given (upper-cased) type, or Nothing for a type this library
    ''' does not hold.
    ''' </summary>
    Private Shared Function NewModule(ByVal InterfaceType As String) As Control
        Select Case InterfaceType
            Case "RenleVex_Wetter_A".ToUpper : Return New RenleVex_Wetter_A
            Case "RenleVex_Velux_A".ToUpper : Return New RenleVex_Velux_A
            Case "RenleVex_Store_A".ToUpper : Return New RenleVex_Store_A
        End Select
        Return Nothing
    End Function

End Class
