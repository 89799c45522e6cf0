''' <summary>
''' The tests that draw controls share one X display (tests/Shared/XDisplay.vb).
''' </summary>
<CollectionDefinition("X display")>
Public Class XDisplayCollection
    Implements ICollectionFixture(Of XDisplayFixture)
End Class
