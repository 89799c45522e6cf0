''' <summary>
''' The receiver a module registers with the interface under a name (RegisterWr): called with one
''' value of each telegram of that name. Returns True when the value was taken.
''' </summary>
Public Delegate Function RecDeleg(ByVal Value As Integer) As Boolean
