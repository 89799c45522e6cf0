Imports System.IO
Imports InterfacesAndClasses

Namespace Global.Browser

    ''' <summary>
    ''' The Browser page: the nodes (folders) of the HouseBase data root as a tree, and the
    ''' properties of the selected node with their values. A node's sub nodes are read when it is
    ''' first selected.
    ''' </summary>
    Public Class PanelBrowser
        Inherits UserControl

        Private WithEvents NodeTree As New TreeView With {.Dock = DockStyle.Left, .Width = 320, .HideSelection = False}
        Private ReadOnly PropertyList As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

        Public Sub New()
            PropertyList.Columns.Add("Property", 220)
            PropertyList.Columns.Add("Value", 440)
            Controls.Add(PropertyList)
            Controls.Add(NodeTree)
        End Sub

        ''' <summary>
        ''' Shows the root's nodes the first time the page is shown with a data root set.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso NodeTree.Nodes.Count = 0 AndAlso Directory.Exists(GlobalParameters.HousBaseRoot) Then
                AddSubNodes(NodeTree.Nodes, GlobalParameters.HousBaseRoot)
            End If
        End Sub

        Private Shared Sub AddSubNodes(ByVal Into As TreeNodeCollection, ByVal Folder As String)
            For Each SubFolder As String In Directory.GetDirectories(Folder).OrderBy(Function(f) f)
                Into.Add(SubFolder, Path.GetFileName(SubFolder))
            Next
        End Sub

        Private Sub NodeTree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles NodeTree.AfterSelect
            If e.Node.Nodes.Count = 0 Then AddSubNodes(e.Node.Nodes, e.Node.Name)
            Dim Node As New HouseBaseAccess(e.Node.Name)
            PropertyList.Items.Clear()
            For Each PropertyFile As String In Directory.GetFiles(e.Node.Name, "*.txt").OrderBy(Function(f) f)
                Dim Name As String = Path.GetFileNameWithoutExtension(PropertyFile)
                PropertyList.Items.Add(Name).SubItems.Add(Node.ReadText(Name, ""))
            Next
        End Sub

    End Class

End Namespace
