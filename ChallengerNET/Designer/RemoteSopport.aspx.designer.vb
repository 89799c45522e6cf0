''' <summary>
''' The part of the page class ASP.NET generates for ~/Panels/Computer/Assistants/RemoteAccess/RemoteSopport.aspx
''' (016): public, so its generated page class can derive from it. The markup declares no control IDs.
''' </summary>
Partial Public Class Panels_Computer_Assistants_RemoteAccess_Default
End Class
