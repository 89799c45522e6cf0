''' <summary>
''' One sample of a measured value: the value and the time it was taken. The weather modules of the
''' RenleVex parts keep their series (last value, minute and hour rings for the statistics) as
''' arrays of these.
''' </summary>
Public Structure ValueRecord
    Public Value As Double
    Public Timestamp As DateTime
End Structure
