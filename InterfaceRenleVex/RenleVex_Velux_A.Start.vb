Imports System.IO
Imports InterfacesAndClasses

Partial Public Class RenleVex_Velux_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' The designer's controls; the designer part holds no constructor of its own.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the module's node, keeps the interface and shows the node's name, path and entries,
    ''' as the shutter module does. An error is reported, not rethrown.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements InterfacesAndClasses2.ModuleFilter.IModule.Start
        _errorPointer.Start()
        Try
            _houseAccess = New HouseBaseAccess(HouseBasePath)
            _tagValue = ComInterface
            _databaseName = Path.GetFileName(HouseBasePath)
            _databasePath = Mid(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)
            DBName.Text = _databaseName
            DBPath.Text = _databasePath
            DBAttributes.Text = _houseAccess.ListAll()
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Velux_A.Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

End Class
