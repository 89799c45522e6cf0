Option Strict On
Option Explicit On


Partial Class Panels_Computer_Assistants_HouseBaseBrowser_HBBrowser_MainFrame

End Class
