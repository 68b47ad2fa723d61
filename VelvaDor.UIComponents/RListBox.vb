Imports System.ComponentModel
Imports VelvaDor.UIComponents.Enumerations

Public Class RListBox
    Implements iCommonControl

    Public Event ValueChanged() Implements iCommonControl.ValueChanged
    Private mSave As Boolean
    ''' <summary>
    ''' Chooses how getValue converts the selected item and whether key presses are checked by
    ''' GUIControlCommonMethods.Validate.
    ''' </summary>
    Private mDataType As RDataType
    Private mTextChanged As Boolean
    ''' <summary>
    ''' Numeric types give a Double parsed with the current culture; any other type gives the item's
    ''' text. For example, "$12.50" under Currency_ loses its "$" and returns 12.5, and "15%" under
    ''' Percentage_ returns 15, not 0.15.
    ''' </summary>
    Public ReadOnly Property getValue() As Object Implements iCommonControl.getValue
        Get
            ' No selected item, or an empty entry, is returned as empty text, whatever the data
            ' type.
            If Convert.ToString(Me.SelectedItem) <> "" Then
                If mDataType = RDataType.Double_ Then
                    Return Double.Parse(Me.SelectedItem.ToString)
                ElseIf mDataType = RDataType.Currency_ Then
                    ' Replace strips every "$" in the text, not just a leading one.
                    Return Double.Parse(Replace(Me.SelectedItem.ToString, "$", ""))
                ElseIf mDataType = RDataType.Percentage_ Then
                    Return Double.Parse(Replace(Me.SelectedItem.ToString, "%", ""))
                Else
                    Return Me.SelectedItem.ToString
                End If
            Else
                Return Convert.ToString(Me.SelectedItem)
            End If

        End Get
    End Property
    <Category("Tortazo Properties")> _
    <Description("Data type to validate")> _
    Public Property DataType() As RDataType Implements iCommonControl.DataType
        Get
            Return mDataType
        End Get
        Set(ByVal Value As RDataType)
            mDataType = Value
        End Set
    End Property

    <BrowsableAttribute(True)> _
    <Description("Is the field going to be saved on the form?"), Category("Tortazo Properties")> Public Property Save() As Boolean Implements iCommonControl.Save
        Get
            Return mSave
        End Get
        Set(ByVal Value As Boolean)
            mSave = Value
        End Set
    End Property

    ''' <summary>
    ''' Adding the control to the container ties its disposal to that container's disposal.
    ''' </summary>
    Public Sub New(ByVal Container As IContainer)
        MyClass.New()
        Container.Add(Me)

    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' ValueChanged is raised on every Leave, even when the selection did not change, and only
    ''' after FormatObject has run.
    ''' </summary>
    Private Sub RListBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        GUIControlCommonMethods.FormatObject(Me)
        RaiseEvent ValueChanged()

    End Sub

    ''' <summary>
    ''' Key presses are validated only for Currency_; other data types accept any key.
    ''' </summary>
    Private Sub RListBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Me.DataType = RDataType.Currency_ Then
            GUIControlCommonMethods.Validate(Me, e)
        End If
    End Sub
End Class
