Public Class TortazoToolBar

    ''' <summary>
    ''' Menus, toolbars and their tools exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
