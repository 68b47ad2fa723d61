' Produces spreadsheet output in three ways: writing an HTML table under an .xls name and opening
' it, filling a placeholder in a template file, and copying a workbook and then setting a cell
' through the Excel object model. The first two write the same output file name. Only the Excel
' object-model routine is called from the button.
Imports System.IO
Imports System.Text


Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub OutputExcel()
        Dim count As Integer
        Dim html As New System.Text.StringBuilder

        ' Create title
        html.Append("<TABLE Border=1 ID=""Table1"">")
        html.Append("<TR><TD ColSpan=4><Font Size=5>Emp Info Report</Font></TD></TR>")
        html.Append("<TR><TH>Emp No</TH><TH>Emp Name</TH><TH>Salary</TH><TH>Dept Id</TH></TR>")

        ' The loop runs from 0 to 10, which gives 11 rows. After Next, count holds 11, so the
        ' total line reports 11.
        For count = 0 To 10
            html.Append("<TR>" & _
                "<TD>" & count & "</TD>" & _
                "<TD>Employe" & count & "</TD>" & _
                "<TD>" & 10 * count & "</TD>" & _
                "<TD>" & 2 * count & "</TD>" & _
                "</TR>")
        Next
        html.Append("</TABLE>")

        html.Append("<BR><BR><B>Total Number of Employees are " & _
            count.ToString() & "</B>")

        ' HTML is saved under an .xls name relative to the current directory, and that same name is
        ' started.
        Dim myStreamWriter As StreamWriter = New StreamWriter("FredXLS.xls")
        myStreamWriter.Write(html.ToString())
        myStreamWriter.Close()
        Process.Start("FredXLS.xls")
    End Sub

    Private Sub ReadFileOutputXLS()
        Dim myStreamWriter As StreamWriter
        Dim myStream As StreamReader
        ' If there is no template, the routine returns without writing or opening anything.
        If System.IO.File.Exists("template.xls") Then
            myStream = File.OpenText("template.xls")
        Else
            Exit Sub
        End If


        myStreamWriter = New StreamWriter("FredXLS.xls")
        ' Every occurrence of the placeholder is replaced with the number converted to text.
        myStreamWriter.Write(Replace(myStream.ReadToEnd, "$TOTALINCOME", 2323233232))
        myStreamWriter.Close()
        Process.Start("fredxls.xls")
        myStream.Close()
    End Sub

    Private Sub AccessExcelObject()
        Dim ExcelApplication As New Excel.Application
        ' The file-time suffix gives each run a new name, so File.Copy does not meet an existing
        ' destination.
        Dim newDocument As String = "newTemplate" & System.DateTime.Now.ToFileTime() & ".xls"
        Dim rangeDescription As Excel.Range
        Call System.IO.File.Copy("newtemplate.xls", newDocument)
        ' GetFullPath resolves the name against this process's current directory, which is where
        ' the copy was made.
        ExcelApplication.Workbooks.Open(System.IO.Path.GetFullPath(newDocument))
        ' The next line assumes this search found a cell.
        rangeDescription = ExcelApplication.Cells.Find(What:="chk_Interest_Only", SearchDirection:=Excel.XlSearchDirection.xlNext)
        rangeDescription.Cells.Value = 1
        ExcelApplication.Visible = True


        ' Only this reference is cleared; the visible Excel instance stays open for the user.
        ExcelApplication = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AccessExcelObject()
    End Sub


End Class
