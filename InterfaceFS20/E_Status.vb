''' <summary>
''' Motion state of a store module; a module starts halted.
''' </summary>
Public Enum E_Status
    Halt
End Enum
