''' <summary>
''' Shown at start: the program's name. It closes by itself after a few seconds, or when clicked.
''' </summary>
Public Class frmCalcSplash
    Inherits System.Windows.Forms.Form

    Private WithEvents lblName As New Label With {.Text = "Real Estate Tool Belt Calculators", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold)}
    Private WithEvents tmrClose As New Timer With {.Interval = 3000}

    Public Sub New()
        MyBase.New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(400, 150)
        BackColor = Color.WhiteSmoke
        Controls.Add(lblName)
        tmrClose.Start()
    End Sub

    Private Sub CloseSplash(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClose.Tick, lblName.Click, MyBase.Click
        tmrClose.Stop()
        Close()
    End Sub
End Class
