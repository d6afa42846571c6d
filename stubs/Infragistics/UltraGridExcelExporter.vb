' Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport (commercial, not served): writes the stand-in
' grid's visible columns, a header row of their names and then its rows in the grid's order, to an
' .xls workbook with NPOI.
Imports System.ComponentModel
Imports System.IO
Imports NPOI.HSSF.UserModel

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Header cells get column Names and no formatting is written, whereas the Infragistics
        ''' exporter writes header captions and the grid's formatting.
        ''' </summary>
        Public Sub Export(grid As UltraGrid, fileName As String)
            grid.EndEdit()
            Dim columns = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim workbook As New HSSFWorkbook()
            Dim sheet = workbook.CreateSheet("Sheet1")
            Dim header = sheet.CreateRow(0)
            For i = 0 To columns.Count - 1
                header.CreateCell(i).SetCellValue(columns(i).Name)
            Next
            For Each gridRow As DataGridViewRow In grid.Rows
                If gridRow.IsNewRow Then Continue For
                Dim row = sheet.CreateRow(sheet.LastRowNum + 1)
                For i = 0 To columns.Count - 1
                    Dim value = gridRow.Cells(columns(i).Index).Value
                    If value Is Nothing OrElse IsDBNull(value) Then Continue For
                    If TypeOf value Is String OrElse Not IsNumeric(value) Then
                        row.CreateCell(i).SetCellValue(value.ToString())
                    Else
                        row.CreateCell(i).SetCellValue(CDbl(value))
                    End If
                Next
            Next
            Using stream As New FileStream(fileName, FileMode.Create)
                workbook.Write(stream)
            End Using
        End Sub
    End Class

End Namespace
