''' <summary>
''' Holds a shared XML settings file name; it is a writable field, not a constant, so any code can
''' reassign it.
''' </summary>
Public Class AppConstants
    ' global vars
    Public Shared _APP_MORTGAGECALC_SERIALIZED_FILENAME As String = "MortgageCalc.Settings.xml"
End Class
