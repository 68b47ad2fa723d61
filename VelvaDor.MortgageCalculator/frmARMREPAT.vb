''' <summary>
''' The ARM calculator as the larger program hosts it; here it adds nothing to frmARMSA.
''' </summary>
Public Class frmARMREPAT
    Inherits frmARMSA
End Class
