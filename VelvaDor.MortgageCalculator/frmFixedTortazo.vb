''' <summary>
''' The fixed-rate calculator as the larger program hosts it; here it adds nothing to frmFixedSA.
''' </summary>
Public Class frmFixedTortazo
    Inherits frmFixedSA
End Class
