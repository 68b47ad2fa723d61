' Public class that runs InitializeComponent each time an instance is constructed, with strict
' type checking enabled.
Option Strict On
Public Class ImageListHolder

  Public Sub New()
    InitializeComponent()
  End Sub

End Class
