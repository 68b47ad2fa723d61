''' <summary>
''' Radio button whose value is its caption text. The Checked state is not part of getValue.
''' </summary>
Public Class RRadioButton
    Implements VelvaDor.UIComponents.iCommonControl

#Region "Variables"

    Private mSave As Boolean
    Private mDataType As VelvaDor.UIComponents.Enumerations.RDataType

#End Region

#Region "Properties"

    ''' <summary>
    ''' Data type property. This property is use to cast the value of the control to the specified data type.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Tortazo Properties"), _
    System.ComponentModel.DescriptionAttribute("Data type to validate")> _
    Public Property DataType() As VelvaDor.UIComponents.Enumerations.RDataType Implements VelvaDor.UIComponents.iCommonControl.DataType
        Get
            Return mDataType
        End Get
        Set(ByVal Value As VelvaDor.UIComponents.Enumerations.RDataType)
            mDataType = Value
        End Set
    End Property

    ''' <summary>
    ''' If true the field is saved on Default table.
    ''' </summary>
    <System.ComponentModel.DescriptionAttribute("Is the field going to be saved on the form?"), _
      System.ComponentModel.BrowsableAttribute(True), _
      System.ComponentModel.CategoryAttribute("Tortazo Properties")> _
Public Property Save() As Boolean Implements VelvaDor.UIComponents.iCommonControl.Save
        Get
            Return mSave
        End Get
        Set(ByVal Value As Boolean)
            mSave = Value
        End Set
    End Property

#End Region


    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        ' Registers with the container so it is disposed along with it.
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Public Event ValueChanged() Implements VelvaDor.UIComponents.iCommonControl.ValueChanged

    ''' <summary>
    ''' Cast the value of the control to the asper the DataType Property.
    ''' </summary>
    Public ReadOnly Property getValue() As Object Implements iCommonControl.getValue
        Get
            ' Only Double_ with non-empty text is parsed. An empty Double_ field returns "" rather
            ' than 0 as RTextBox does.
            If mDataType = VelvaDor.UIComponents.Enumerations.RDataType.Double_ And Not Me.Text = "" Then
                getValue = Double.Parse(Me.Text)
            Else
                ' Currency and percentage captions come back unparsed, with any "$" or "%" kept.
                getValue = Me.Text
            End If
        End Get
    End Property
End Class
