Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon

Namespace Global.cspModComSpread
    ''' <summary>
    ''' Grid helpers shared by the screens.
    ''' </summary>
    Public Module modComSpread

        ''' <summary>
        ''' The cell at row in the column given by index (a number) or by its label or tag (a text).
        ''' </summary>
        Public Function CellX(sheet As SheetView, row As Integer, column As Object) As Cell
            Dim index As Integer = If(TypeOf column Is String, sheet.Columns(CStr(column)).Index, CInt(column))
            Return sheet.Cells(row, index)
        End Function

        ''' <summary>
        ''' A left click on the header of a check-box column ticks every row of it, or clears them all
        ''' when all are ticked already. Other clicks do nothing.
        ''' </summary>
        Public Sub CheckAll_SpreadHeader(spread As FpSpread, e As CellClickEventArgs)
            If Not e.ColumnHeader OrElse e.Button <> MouseButtons.Left Then Exit Sub
            Dim sheet = spread.ActiveSheet
            If Not TypeOf sheet.Columns(e.Column).CellType Is CheckBoxCellType Then Exit Sub

            Dim allTicked As Boolean = True
            For r As Integer = 0 To sheet.RowCount - 1
                Dim v = sheet.Cells(r, e.Column).Value
                If Not (TypeOf v Is Boolean AndAlso CBool(v)) Then allTicked = False : Exit For
            Next
            For r As Integer = 0 To sheet.RowCount - 1
                sheet.Cells(r, e.Column).Value = Not allTicked
            Next
        End Sub

        ''' <summary>
        ''' Asks for a text and moves to the first row from startRow on whose cell in column contains
        ''' it: the cell becomes the active one and its row is scrolled to the top.
        ''' </summary>
        Public Sub SprSearchShow(spread As FpSpread, sheetIndex As Integer, column As Integer, startRow As Integer)
            Dim sheet = spread.Sheets(sheetIndex)
            Dim find As String = InputBox($"[{sheet.Columns(column).Label}] 찾을 내용을 입력하세요.", "찾기")
            If find = "" Then Exit Sub

            For r As Integer = Math.Max(0, startRow) To sheet.RowCount - 1
                If Convert.ToString(sheet.Cells(r, column).Value).IndexOf(find, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                    sheet.SetActiveCell(r, column)
                    spread.SetViewportTopRow(sheetIndex, r)
                    Exit Sub
                End If
            Next
            Msg($"'{find}'을(를) 찾지 못했습니다.", MessageBoxButtons.OK, 1, "찾기")
        End Sub

        ''' <summary>
        ''' Writes the active sheet, header labels first, to an .xlsx file. An empty fileName asks for
        ''' one with a save dialog; cancelling it writes nothing. showDoneMessage tells the user when
        ''' the file is written.
        ''' </summary>
        Public Sub SaveExcel(fileName As String, spread As FpSpread, showDoneMessage As Boolean)
            Dim sheet = spread.ActiveSheet

            If String.IsNullOrEmpty(fileName) Then
                Using dlg As New SaveFileDialog With {.Filter = "Excel 파일 (*.xlsx)|*.xlsx", .DefaultExt = "xlsx",
                                                      .FileName = If(sheet.SheetName, "")}
                    If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                    fileName = dlg.FileName
                End Using
            End If

            ' Keys are column positions, so blank or repeated labels cannot clash; the label row is
            ' written as the first row.
            Dim rows As New List(Of Dictionary(Of String, Object))
            Dim header As New Dictionary(Of String, Object)
            For c As Integer = 0 To sheet.ColumnCount - 1
                header.Add(c.ToString(), sheet.Columns(c).Label)
            Next
            rows.Add(header)
            For r As Integer = 0 To sheet.RowCount - 1
                Dim row As New Dictionary(Of String, Object)
                For c As Integer = 0 To sheet.ColumnCount - 1
                    row.Add(c.ToString(), sheet.Cells(r, c).Value)
                Next
                rows.Add(row)
            Next

            MiniExcelLibs.MiniExcel.SaveAs(fileName, rows, printHeader:=False,
                                           sheetName:=If(String.IsNullOrEmpty(sheet.SheetName), "Sheet1", sheet.SheetName),
                                           overwriteFile:=True)

            If showDoneMessage Then
                Msg("엑셀 저장이 완료되었습니다.", MessageBoxButtons.OK, 1, "엑셀저장")
            End If
        End Sub

    End Module
End Namespace
