Public Class ExcelExporter
    Private xlsApp As Excel.Application = New Excel.ApplicationClass
    Private wrksheet As Excel.Worksheet
    Public fieldsToCalculate As New Collection

    Public Sub New(ByVal NewFileName As String, ByVal SourceFile As String)
        Dim manualPath As String = System.Windows.Forms.Application.StartupPath & "\"
        ' File.Copy below won't overwrite, so an earlier copy is removed first.
        If System.IO.File.Exists(manualPath & _
         NewFileName) Then System.IO.File.Delete(manualPath & _
         NewFileName)

        System.IO.File.Copy(SourceFile, manualPath & NewFileName)
        xlsApp.Workbooks.Open(manualPath & NewFileName)
        wrksheet = xlsApp.Worksheets(1)
    End Sub

    Public Sub FindAndReplaceCellValue(ByVal SearchTerm As String, ByVal ReplacementValue As String)
        ' Only the first match changes; with no match, Find returns Nothing and nothing changes.
        Dim searchRng As Excel.Range = xlsApp.Cells.Find(What:=SearchTerm)
        If searchRng IsNot Nothing Then searchRng.Cells.Value = ReplacementValue
        searchRng = Nothing
    End Sub
    Public Sub SetCellByCellName(ByVal CellName As String, ByVal Value As String)
        wrksheet.Range(CellName).Value = Value
    End Sub
    Public Sub SetCellRanges(ByVal CellStart As String, ByVal CellEnd As String, ByVal Value As Object)
        wrksheet.Range(CellStart, CellEnd).Value = Value
    End Sub

    Public Sub Show()
        ' Reinstalls the add-in so it is loaded before the listed cells recalculate.
        xlsApp.AddIns("analysis toolpak").Installed = False
        xlsApp.AddIns("analysis toolpak").Installed = True

        Dim fieldstoProcess As String
        For Each fieldstoProcess In fieldsToCalculate
            wrksheet.Range(fieldstoProcess).Calculate()
        Next
        xlsApp.Visible = True

        ' Excel stays open for the user; this object is unusable afterwards.
        xlsApp = Nothing
        wrksheet = Nothing
    End Sub
End Class
