''' <summary>
''' Gives any iCommonControl keystroke filtering and display formatting chosen by its DataType, and
''' leaves other objects and other data types unchanged. Validate works on KeyPress arguments:
''' currency admits backspace, apostrophe, period and digits, percentage also admits '%', integer
''' admits only backspace and digits, and a rejected key is cancelled through Handled. FormatObject
''' uses late-bound text and getValue and skips empty text. Currency becomes two decimals with no
''' leading zero, so 0.5 shows as .50 with the currency symbol. Percentage values from controls
''' other than RComboBox are divided by 100 when positive, then getValue is read again and formatted
''' as #0.00%.
''' </summary>
Public Class GUIControlCommonMethods

    Private Shared Sub AllowIntegerBackDecimal(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        'Declare variables
        Dim keyAscii As Integer

        'Initialize variables
        keyAscii = Asc(e.KeyChar)
        Select Case keyAscii
            Case 8 'Backspace
            Case 39 'apostroph
            Case 46 'Decimal

            Case 48 To 57 'Number
            Case Else
                keyAscii = 0
        End Select

        If keyAscii = 0 Then
            e.Handled = True 'key is cancelled
        Else
            e.Handled = False
        End If

    End Sub

    Private Shared Sub AllowIntegerBackPercent(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        'Declare variables
        Dim keyAscii As Integer

        'Initialize variables
        keyAscii = Asc(e.KeyChar)
        Select Case keyAscii
            Case 8 'Backspace
            Case 37 'Percentage
            Case 39 'apostroph
            Case 46 'Decimal

            Case 48 To 57 'Number
            Case Else
                keyAscii = 0
        End Select

        If keyAscii = 0 Then
            e.Handled = True 'key is cancelled
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Only backspace and the digits 0 to 9 pass.
    ''' </summary>
    Private Shared Sub AllowInteger(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        'Declare variables
        Dim keyAscii As Integer

        'Initialize variables
        keyAscii = Asc(e.KeyChar)
        Select Case keyAscii
            Case 8 'Backspace
            Case 48 To 57 'Number
            Case Else
                keyAscii = 0
        End Select

        If keyAscii = 0 Then
            e.Handled = True 'key is cancelled
        Else
            e.Handled = False
        End If
    End Sub

    Public Shared Sub Validate(ByVal obj As Object, ByRef e As System.Windows.Forms.KeyPressEventArgs)

        If TypeOf obj Is iCommonControl Then
            Select Case DirectCast(obj, iCommonControl).DataType
                Case Enumerations.RDataType.Currency_
                    AllowIntegerBackDecimal(e)
                Case Enumerations.RDataType.Percentage_
                    AllowIntegerBackPercent(e)
                Case Enumerations.RDataType.Integer_
                    AllowInteger(e)
            End Select
        End If

    End Sub

    Public Shared Sub FormatObject(ByRef obj As Object)
        Dim strIntegerPercent As String = "#0.00%"

        If TypeOf obj Is iCommonControl Then
            If obj.text <> "" Then
                Select Case DirectCast(obj, iCommonControl).DataType
                    Case Enumerations.RDataType.Currency_
                        obj.text = FormatCurrency(obj.text, 2, TriState.False, TriState.UseDefault, TriState.UseDefault)
                    Case Enumerations.RDataType.Percentage_
                        ' An RComboBox's getValue is already a fraction, so only other controls divide.
                        If obj.getValue > 0 And Not TypeOf obj Is RComboBox Then
                            obj.text = obj.getValue / 100
                        End If
                        obj.text = Format(obj.getValue, strIntegerPercent)

                End Select
            End If
        End If

    End Sub

End Class
