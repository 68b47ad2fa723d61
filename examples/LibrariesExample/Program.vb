' The libraries' example: a form with a TortazoToolBar, a taskExplorerBar that writes each clicked
' item's key to the console, an RTextBox of each numeric DataType, and a button that opens the
' report form (Form1) of ExcelReportFromHTML.
Public Module Program
    Public Sub Main()
        Dim form As New Form With {.Text = "VelvaDor libraries", .Size = New Size(800, 600)}
        Dim bar As New taskExplorerBar With {.Dock = DockStyle.Left}
        AddHandler bar.Item_Click, Sub(sender, e) Console.WriteLine(e.Item.Key)
        Dim boxes As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        For Each type As Enumerations.RDataType In New Enumerations.RDataType() {Enumerations.RDataType.Integer_, Enumerations.RDataType.Double_, Enumerations.RDataType.Currency_, Enumerations.RDataType.Percentage_}
            boxes.Controls.Add(New Label With {.Text = type.ToString(), .AutoSize = True})
            boxes.Controls.Add(New RTextBox With {.DataType = type})
        Next
        Dim report As New Button With {.Text = "Report form", .AutoSize = True}
        AddHandler report.Click, Sub() Call New ExcelReportFromHTML.Form1().Show()
        boxes.Controls.Add(report)
        form.Controls.Add(boxes)
        form.Controls.Add(bar)
        form.Controls.Add(New TortazoToolBar With {.Dock = DockStyle.Top, .Height = 50})
        Application.Run(form)
    End Sub
End Module
