<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageListHolder
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub
  Friend WithEvents ImageListTextEditor As System.Windows.Forms.ImageList
  Friend WithEvents ImageListToolbar As System.Windows.Forms.ImageList
  Friend WithEvents ImageListMenu As System.Windows.Forms.ImageList
  Friend WithEvents ImageListFinancial As System.Windows.Forms.ImageList

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImageListHolder))
    Me.ImageListTextEditor = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageListToolbar = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageListMenu = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageListFinancial = New System.Windows.Forms.ImageList(Me.components)
    '
    'ImageListTextEditor
    '
    Me.ImageListTextEditor.ImageSize = New System.Drawing.Size(16, 16)
    Me.ImageListTextEditor.TransparentColor = System.Drawing.Color.Transparent
    '
    'ImageListToolbar
    '
    Me.ImageListToolbar.ImageSize = New System.Drawing.Size(16, 16)
    Me.ImageListToolbar.ImageStream = CType(resources.GetObject("ImageListToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageListToolbar.TransparentColor = System.Drawing.Color.Transparent
    '
    'ImageListMenu
    '
    Me.ImageListMenu.ImageSize = New System.Drawing.Size(16, 16)
    Me.ImageListMenu.TransparentColor = System.Drawing.Color.Transparent
    '
    'ImageListFinancial
    '
    Me.ImageListFinancial.ImageSize = New System.Drawing.Size(16, 16)
    Me.ImageListFinancial.TransparentColor = System.Drawing.Color.Transparent
    '
    'ImageListHolder
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(376, 269)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "ImageListHolder"
    Me.Text = "ImageListHolder"

  End Sub

End Class
