' A combo box that carries an iCommonControl data type and turns its text into a typed value.
' getValue returns Nothing in design mode or when the text is empty. It parses Double and Integer
' types, strips '%' and divides by 100 for percentages, and returns the raw text for every other
' type; text that does not parse raises the parse exception. On Leave, the shared formatter
' rewrites the text before ValueChanged is raised, so handlers read formatted text. A percentage
' round-trips: typed 12.5 reads as 0.125, shows as 12.50%, and reads back as 0.125. The container
' constructor registers the control with its container.
Partial Public Class RComboBox
    Inherits System.Windows.Forms.ComboBox
    Implements iCommonControl


#Region "Interface"
    Public Event ValueChanged() Implements iCommonControl.ValueChanged
    Private mSave As Boolean
    Public ReadOnly Property getValue() As Object Implements iCommonControl.getValue
        Get
            If Not Me.DesignMode Then
                If Not Me.Text = "" Then
                    If Me.mDataType = Enumerations.RDataType.Double_ Then
                        Return Double.Parse(Me.Text)
                    ElseIf Me.mDataType = Enumerations.RDataType.Integer_ Then
                        Return Integer.Parse(Me.Text)
                    ElseIf Me.mDataType = Enumerations.RDataType.Percentage_ Then
                        Return Double.Parse(Replace(Me.Text, "%", "")) / 100
                    Else
                        Return Me.Text
                    End If
                End If
            End If
        End Get
    End Property

    Dim mDataType As Enumerations.RDataType
    <System.ComponentModel.Category("Tortazo Properties"), _
    System.ComponentModel.Description("Data type to validate")> _
    Public Property DataType() As Enumerations.RDataType Implements iCommonControl.DataType
        Get
            Return Me.mDataType
        End Get

        Set(ByVal Value As Enumerations.RDataType)
            Me.mDataType = Value
        End Set
    End Property

    <System.ComponentModel.Description("Is the field going to be saved on the form?"), _
       System.ComponentModel.Category("Tortazo Properties"), System.ComponentModel.Browsable(True)> _
       Public Property Save() As Boolean Implements iCommonControl.Save
        Get
            Return Me.mSave
        End Get

        Set(ByVal Value As Boolean)
            Me.mSave = Value
        End Set
    End Property
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub RComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        GUIControlCommonMethods.FormatObject(Me)
        RaiseEvent ValueChanged()
    End Sub
End Class
