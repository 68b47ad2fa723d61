''' <summary>
''' A text box that carries a data type and a save flag and turns its text into a typed value
''' through getValue. When it loses focus it passes itself to GUIControlCommonMethods.FormatObject
''' and then raises ValueChanged. Key presses go to GUIControlCommonMethods.Validate only while
''' DataType is Currency_. DataType therefore decides both how input is checked and how the text is
''' converted.
''' </summary>
Public Class RTextBox
    Implements VelvaDor.UIComponents.iCommonControl

#Region "Variables"

    Private mSave As Boolean
    Private mDataType As VelvaDor.UIComponents.Enumerations.RDataType
    Private mTextChanged As Boolean

#End Region

#Region "Properties"

    ''' <summary>
    ''' Data type property. This property will be used to cast the value of the control.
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
        ' The parameterless constructor runs first, so InitializeComponent has finished before the
        ' container takes the control.
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Event ValueChanged() Implements VelvaDor.UIComponents.iCommonControl.ValueChanged

    Private Sub RTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave

        GUIControlCommonMethods.FormatObject(Me)

        ' The event is raised after FormatObject, so handlers that read getValue see the text as
        ' formatted on leave.
        RaiseEvent ValueChanged()

    End Sub

    Private Sub RTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_ Then
            ' Validate receives the KeyPressEventArgs, so it can act on the key before it reaches
            ' the text.
            GUIControlCommonMethods.Validate(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Cast the value of the control to the asper the value of DataType Property.
    ''' </summary>
    Public ReadOnly Property getValue() As Object Implements iCommonControl.getValue
        Get
            ' Non-empty text is parsed by type; empty text gets a per-type default instead, so
            ' Double.Parse never sees an empty string.
            If Me.Text <> "" Then
                If Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Double_ Then
                    getValue = Double.Parse(Me.Text)
                ElseIf Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Currency_ Then
                    ' The "$" is removed before parsing, so "$12.50" gives 12.5; any other
                    ' non-numeric character makes Double.Parse throw.
                    getValue = Double.Parse(Replace(Me.Text, "$", ""))
                ElseIf Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Percentage_ Then
                    ' Only the "%" is removed and no division follows, so "15%" gives 15, not
                    ' 0.15.
                    getValue = Double.Parse(Replace(Me.Text, "%", ""))
                Else
                    getValue = Me.Text
                End If
            ElseIf Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.String_ Then
                getValue = ""
            ElseIf Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Undetermined_ Then
                getValue = ""
            ElseIf Me.DataType = VelvaDor.UIComponents.Enumerations.RDataType.Date_ Then
                getValue = Nothing
            Else
                ' Empty text for every type not listed above, Double_ and Currency_ included,
                ' yields the Integer 0 rather than a Double.
                getValue = 0
            End If
        End Get
    End Property
End Class
