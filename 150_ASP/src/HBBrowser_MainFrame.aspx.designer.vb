Option Strict On
Option Explicit On


Partial Public Class Panels_Computer_Assistants_HouseBaseBrowser_HBBrowser_MainFrame

End Class
