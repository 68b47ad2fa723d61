''' <summary>
''' Help > About: the program's name and version, and OK.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because DialogResult is OK, clicking the button closes the dialog and ShowDialog returns OK,
    ''' so no Click handler is needed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Text = "About Mortgage Calculator"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(320, 110)
        Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(233, 75)}
        Controls.Add(New Label With {.Text = Application.ProductName & ControlChars.NewLine & "Version " & Application.ProductVersion, .Location = New Point(12, 15), .Size = New Size(296, 50)})
        Controls.Add(cmdOK)
        ' Enter also presses OK; no CancelButton is set, so Escape does nothing.
        AcceptButton = cmdOK
    End Sub
End Class
