''' <summary>
''' Pairs a name with a value, both held as strings.
''' </summary>
Public Structure CalcItemType
    Public Name As String
    Public Value As String
End Structure
