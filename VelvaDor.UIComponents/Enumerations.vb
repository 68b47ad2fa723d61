''' <summary>
''' Lists the data types that drive keystroke filtering, text formatting and value parsing.
''' </summary>
Public Class Enumerations
    Public Enum RDataType
        Undetermined_ = 0
        Integer_ = 1
        Double_ = 2
        String_ = 3
        Date_ = 4
        Currency_ = 5
        Percentage_ = 6
    End Enum


End Class
