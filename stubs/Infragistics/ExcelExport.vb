' Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport (Infragistics Windows Forms controls): the
' grid exporter, writing a real Excel .xls workbook through NPOI.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter

        ''' <summary>
        ''' Writes the grid's shown columns (headed by their captions; hidden columns left out) and its
        ''' rows, in the grid's order, to a new .xls file. Numbers and dates stay numbers and dates.
        ''' </summary>
        Public Sub Export(grid As UltraGrid, fileName As String)
            Dim book As New HSSFWorkbook()
            Dim sheet As ISheet = book.CreateSheet("Sheet1")
            Dim dateStyle As ICellStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("m/d/yyyy h:mm")
            Dim table As DataTable = grid.Table
            Dim cols As New List(Of DataColumn)
            If table IsNot Nothing Then
                For Each dc As DataColumn In table.Columns
                    Dim c As UltraGridColumn = grid.DisplayLayout.Bands(0).Columns.Find(dc.ColumnName)
                    If c Is Nothing OrElse Not c.Hidden Then cols.Add(dc)
                Next
            End If
            Dim header As IRow = sheet.CreateRow(0)
            For i As Integer = 0 To cols.Count - 1
                header.CreateCell(i).SetCellValue(cols(i).Caption)
            Next
            If table IsNot Nothing Then
                Dim n As Integer = 1
                For Each r As DataRowView In table.DefaultView
                    Dim row As IRow = sheet.CreateRow(n)
                    n += 1
                    For i As Integer = 0 To cols.Count - 1
                        Dim v As Object = r(cols(i).ColumnName)
                        If IsDBNull(v) Then Continue For
                        Dim cell As ICell = row.CreateCell(i)
                        If TypeOf v Is Date Then
                            cell.SetCellValue(CDate(v))
                            cell.CellStyle = dateStyle
                        ElseIf TypeOf v Is Boolean OrElse Not IsNumeric(v) OrElse TypeOf v Is String Then
                            cell.SetCellValue(Convert.ToString(v))
                        Else
                            cell.SetCellValue(CDbl(v))
                        End If
                    Next
                Next
            End If
            ' The caller joins the folder and the name with "\"; on other systems that is "/".
            If IO.Path.DirectorySeparatorChar <> "\"c Then fileName = fileName.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                book.Write(fs)
            End Using
        End Sub

    End Class

End Namespace
