' Adds one shared ErrorPointer, built from a type name and a file name, to the partial control
' class.
Imports System.Security.Permissions
Imports InterfacesAndClasses
Imports Rappo
Imports InterfacesAndClasses2.ModuleFilter

Partial Public Class RenleVex_TS_Wetter_A
	Inherits UserControl
	Implements IModule

	''' <summary>
	''' Being Shared, one object serves all instances of the control.
	''' </summary>
	Private Shared ErrorContext As ErrorPointer = New ErrorPointer("Interface_Renlevex_TS.RenleVex_TS_Wetter", "RenleVex_TS_Wetter.vb")

End Class
