' Holds process-wide shared settings: a base root path, a template path, a shutdown flag and a
' script runner. The two path setters also copy their values into HouseBaseData.GlobalParameters,
' so values set here reach that class too.
Imports System.Web

Public Class GlobalParameters
    Private Shared _HousBaseRoot As String
    Private Shared _TemplatePath As String
    Public Shared ShutdownAllowed As Boolean
    Private Shared ScRunner As IScriptRunner = Nothing

    Public Shared Property HousBaseRoot As String
        Get
            Try
                ' A non-empty per-session HouseBasePath overrides the shared value; any exception
                ' while reading the session falls back to the shared field.
                If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Session IsNot Nothing AndAlso Not String.IsNullOrEmpty(CStr(HttpContext.Current.Session("HouseBasePath"))) Then Return CStr(HttpContext.Current.Session("HouseBasePath"))
            Catch ex As Exception
                Return _HousBaseRoot
            End Try
            Return _HousBaseRoot
        End Get
        Set(ByVal value As String)
            _HousBaseRoot = value
            HouseBaseData.GlobalParameters.HouseBaseRoot = _HousBaseRoot
        End Set
    End Property

    Public Shared Property TemplatePath As String
        Get
            Return _TemplatePath
        End Get
        Set(ByVal Value As String)
            _TemplatePath = Value
            HouseBaseData.GlobalParameters.TemplatesRoot = _TemplatePath
        End Set
    End Property
    Public Shared Property ScriptRunner As IScriptRunner
        Get
            ' Fails fast when read before a runner has been assigned.
            If ScRunner Is Nothing Then Throw New Exception("InterfacesAndClasses.GlobalParameters.ScriptRunner must be set!")
            Return ScRunner
        End Get
        Set(value As IScriptRunner)
            ScRunner = value
        End Set
    End Property
End Class
