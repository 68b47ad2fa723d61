''' <summary>
''' Saved app setting: when showsplash is True, startup shows the splash form.
''' </summary>
Public Class MortgageSerializer
    Public showsplash As Boolean
End Class
