Imports MIDAS3
Imports MIDAS3.ModelBase.ModelObjects

Partial Class Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode
    Inherits Visi2PageBase

End Class
