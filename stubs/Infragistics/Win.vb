' Stand-in for Infragistics.Win (the shared appearance types of the Infragistics WinForms
' controls): plain holders of the values the project sets.
Namespace Infragistics.Win
    ''' <summary>
    ''' Holders only, with no behavior: Appearance starts with empty colors and its own FontData,
    ''' and nothing here resolves Default values.
    ''' </summary>
    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum GradientStyle
        None
        Vertical
        Horizontal
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum UIElementButtonStyle
        [Default]
        Button3D
    End Enum

    Public Class FontData
        Public Property Name As String
        Public Property Bold As DefaultableBoolean
        Public Property Underline As DefaultableBoolean
    End Class

    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property Image As Object
        Public Property ImageHAlign As HAlign
        Public Property Cursor As Cursor
        Public ReadOnly Property FontData As New FontData
    End Class

    Public Class Margins
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class
End Namespace
