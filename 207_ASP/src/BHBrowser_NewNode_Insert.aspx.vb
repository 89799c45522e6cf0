Imports System.Xml.XPath
Imports System.IO
Imports HouseBaseData

Partial Public Class Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode_Insert

    Inherits Visi2PageBase


    ''' <summary>
    ''' Copies the folder tree under source into destination, creating each subfolder before
    ''' recursing into it so its files have somewhere to land.
    ''' </summary>
    Sub CopyAll(ByVal source As String, ByVal destination As String)

        Dim tdir, tfile As String

        For Each tdir In Directory.GetDirectories(source)
            IOAccess.DirectoryCreate(destination & "\" & Path.GetFileName(tdir))
            CopyAll(tdir, destination & "\" & Path.GetFileName(tdir))
        Next

        ' Only this level's files are copied here; files in deeper folders are copied by the
        ' recursive calls above.
        For Each tfile In Directory.GetFiles(source)
            IOAccess.FileCopy(tfile, destination & "\" & Path.GetFileName(tfile), False)
        Next

    End Sub

End Class
