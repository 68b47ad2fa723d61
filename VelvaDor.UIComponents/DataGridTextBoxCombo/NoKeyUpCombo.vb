' A combo box that drops every WM_KEYUP message before base processing, so the underlying control
' never handles key releases.
Namespace DataGridTextBoxCombo
Public Class NoKeyUpCombo
    Inherits System.Windows.Forms.ComboBox
    Private WM_KEYUP As Integer = &H101
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_KEYUP Then
            Return
        End If
        MyBase.WndProc(m)
    End Sub
End Class
End Namespace
