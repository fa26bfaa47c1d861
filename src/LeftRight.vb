''' <summary>
''' Holds two integer values, one called left and one called right.
''' </summary>
Structure LeftRight
    Public left As Integer
    Public right As Integer
End Structure
