''' <summary>
''' Copies a template workbook next to the running executable, opens the copy in Excel and fills
''' cells on its first worksheet, either by address or by replacing the first cell matching a search
''' term. Show recalculates the addresses queued in fieldsToCalculate, makes Excel visible and then
''' releases its references, so it must be the final call.
''' </summary>
Public Class ExcelExporter
    Private xlsApp As Excel.Application = New Excel.ApplicationClass
    Private worksheet As Excel.Worksheet
    Public fieldsToCalculate As New Collection

    Public Sub New(ByVal NewFileName As String, ByVal SourceFile As String)
        Dim startupPath As String = System.Windows.Forms.Application.StartupPath & "\"
        ' File.Copy without overwrite throws when the destination exists, so any earlier copy is
        ' removed first.
        If System.IO.File.Exists(startupPath & _
         NewFileName) Then System.IO.File.Delete(startupPath & _
         NewFileName)

        System.IO.File.Copy(SourceFile, startupPath & NewFileName)
        xlsApp.Workbooks.Open(startupPath & NewFileName)
        worksheet = xlsApp.Worksheets(1)
    End Sub

    Public Sub FindAndReplaceCellValue(ByVal SearchTerm As String, ByVal ReplacementValue As String)
        ' Only the first match changes; with no match, Find returns Nothing and nothing changes.
        Dim searchRng As Excel.Range = xlsApp.Cells.Find(What:=SearchTerm)
        If searchRng IsNot Nothing Then searchRng.Cells.Value = ReplacementValue
        searchRng = Nothing
    End Sub
    Public Sub SetCellByCellName(ByVal CellName As String, ByVal Value As String)
        worksheet.Range(CellName).Value = Value
    End Sub
    Public Sub SetCellRanges(ByVal CellStart As String, ByVal CellEnd As String, ByVal Value As Object)
        worksheet.Range(CellStart, CellEnd).Value = Value
    End Sub

    Public Sub Show()
        ' Turning the add-in off and back on reloads it before the recalculation below.
        xlsApp.AddIns("analysis toolpak").Installed = False
        xlsApp.AddIns("analysis toolpak").Installed = True

        Dim fieldToProcess As String
        ' Each entry must be a range address such as "B4", or Range throws.
        For Each fieldToProcess In fieldsToCalculate
            worksheet.Range(fieldToProcess).Calculate()
        Next
        xlsApp.Visible = True

        ' After this, any further call on the instance fails on Nothing.
        xlsApp = Nothing
        worksheet = Nothing
    End Sub
End Class
