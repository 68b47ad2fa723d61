''' <summary>
''' Contract that the shared validation and formatting helpers test for and call.
''' </summary>
Public Interface iCommonControl
    Event ValueChanged()
    Property Save() As Boolean
    Property DataType() As Enumerations.RDataType
    ReadOnly Property getValue() As Object

End Interface
