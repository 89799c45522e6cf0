''' <summary>
''' The state of a shutter or drive module. The modules only ever set Halt, when they are created.
''' </summary>
Public Enum E_Status
    Halt
End Enum
