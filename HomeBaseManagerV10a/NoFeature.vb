''' <summary>
''' The page of an add-on module that CheckApp does not grant: Funktion describes what the module
''' would do.
''' </summary>
Public Class NoFeature
    Inherits UserControl

    Public ReadOnly Funktion As New Label With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(Funktion)
    End Sub

End Class
