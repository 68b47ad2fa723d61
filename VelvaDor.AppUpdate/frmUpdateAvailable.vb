''' <summary>
''' Tells that a newer version is available. Updater.RequiresUpdate puts that version in place of
''' 0.0.0 in the link's text; the link opens UpdateFileLocation and closes with OK, Cancel with Cancel.
''' </summary>
Public Class frmUpdateAvailable
    Inherits System.Windows.Forms.Form

    Public WithEvents LinkLabel1 As New LinkLabel With {.Text = "Version 0.0.0 is available. Click here to download it.", .Location = New Point(12, 20), .Size = New Size(330, 20)}
    Public WithEvents cmdCancel As New Button With {.Text = "Cancel", .Location = New Point(267, 55), .DialogResult = DialogResult.Cancel}
    Public UpdateFileLocation As String

    Public Sub New()
        MyBase.New()
        Text = "Update Available"
        ClientSize = New Size(354, 90)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        CancelButton = cmdCancel
        Controls.Add(LinkLabel1)
        Controls.Add(cmdCancel)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(UpdateFileLocation)
        DialogResult = DialogResult.OK
    End Sub
End Class
