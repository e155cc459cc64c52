' Stand-in for the FarPoint Spread for WinForms library (FarPoint.Win.Spread): not the vendor's code.
' Only what the screens in src/ use. FpSpread is an owner-drawn grid that shows its active sheet;
' skin, renderer, scroll-bar and style members are plain holders with no effect.

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType
    Public Class CheckBoxPicture
        Public Property [False] As Image
        Public Property FalseDisabled As Image
        Public Property FalsePressed As Image
        Public Property [True] As Image
        Public Property TrueDisabled As Image
        Public Property TruePressed As Image
    End Class

    ' Cells of a column of this type hold Booleans; a left click in the grid ticks or unticks one.
    Public Class CheckBoxCellType
        Public ReadOnly Property Picture As New CheckBoxPicture
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
    End Enum

    Public Enum CellVerticalAlignment
        General
        Center
    End Enum

    Public Enum NonEmptyItemFlag
        Data
    End Enum

    Public Enum DefaultSpreadSkins
        Office2016White
    End Enum

    Public Enum TabStripPolicy
        Always
    End Enum

    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
        End Sub
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    Public Class FlatFocusIndicatorRenderer
    End Class

    Public Class SpreadScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As FlatScrollBarRenderer
        Public Property TabIndex As Integer
    End Class

    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
    End Class

    Public Class SheetArea
        Public ReadOnly Property DefaultStyle As New StyleInfo
    End Class

    Public Class Column
        Private ReadOnly _sheet As SheetView
        Private _label As String = ""

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property Width As Single = 60
        Public Property CellType As Object
        Public Property Locked As Boolean
        ''' <summary>
        ''' Resizable is only stored. This grid offers no dragging of header edges, so users cannot
        ''' resize columns as they can in Spread.
        ''' </summary>
        Public Property Resizable As Boolean = True
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment

        ' The header text.
        Public Property Label As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = If(value, "")
                _sheet?.Changed(False)
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _columns As List(Of Column)

        Friend Sub New(columns As List(Of Column))
            _columns = columns
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _columns(index)
            End Get
        End Property

        ' The first column whose Label, or else whose Tag, equals the text; Nothing if none does.
        Default Public ReadOnly Property Item(labelOrTag As String) As Column
            Get
                Return If(_columns.FirstOrDefault(Function(c) c.Label = labelOrTag),
                          _columns.FirstOrDefault(Function(c) TypeOf c.Tag Is String AndAlso CStr(c.Tag) = labelOrTag))
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return _columns(index)
        End Function
    End Class

    ' A column-header cell: its Value is the column's Label.
    Public Class HeaderCell
        Private ReadOnly _column As Column

        Friend Sub New(column As Column)
            _column = column
        End Sub

        Public Property Value As Object
            Get
                Return _column.Label
            End Get
            Set(v As Object)
                _column.Label = If(v Is Nothing, "", v.ToString())
            End Set
        End Property
    End Class

    Public Class HeaderCellCollection
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Public Function [Get](row As Integer, column As Integer) As HeaderCell
            ' The row argument is ignored, and every header row maps to the column's Label. Spread
            ' can hold several column-header rows, each with its own cells.
            Return New HeaderCell(_sheet.Columns(column))
        End Function
    End Class

    Public Class ColumnHeaderArea
        Inherits SheetArea

        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
            Cells = New HeaderCellCollection(sheet)
        End Sub

        Public ReadOnly Property Cells As HeaderCellCollection

        Public ReadOnly Property Columns As ColumnCollection
            Get
                Return _sheet.Columns
            End Get
        End Property
    End Class

    Public Class RowHeaderColumns
        Public ReadOnly Property [Default] As New Column(Nothing, -1)
    End Class

    Public Class RowHeaderArea
        Inherits SheetArea

        Public ReadOnly Property Columns As New RowHeaderColumns
    End Class

    Public Class Cell
        Private ReadOnly _sheet As SheetView
        Private _value As Object

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Public Property Tag As Object

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                _value = v
                _sheet.Changed(False)
            End Set
        End Property
    End Class

    Public Class CellCollection
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return _sheet.GetCell(row, column)
            End Get
        End Property
    End Class

    ''' <summary>One sheet of a spread: columns, RowCount rows and their cells.</summary>
    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _columnList As New List(Of Column)
        Private ReadOnly _cellMap As New Dictionary(Of Long, Cell)
        Private _rowCount As Integer

        Public Sub New()
            Columns = New ColumnCollection(_columnList)
            Cells = New CellCollection(Me)
            ColumnHeader = New ColumnHeaderArea(Me)
        End Sub

        Friend Property Owner As FpSpread
        Friend Property ActiveRow As Integer = -1
        Friend Property ActiveColumn As Integer = -1

        Public Property SheetName As String
        Public Property ReferenceStyle As FarPoint.Win.Spread.Model.ReferenceStyle
        ''' <summary>
        ''' Protect is only stored. Here a Locked column blocks ticking on its own, while in Spread
        ''' Locked takes effect only when the sheet's Protect is True.
        ''' </summary>
        Public Property Protect As Boolean
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property ColumnFooter As New SheetArea
        Public ReadOnly Property FilterBar As New SheetArea
        Public ReadOnly Property RowHeader As New RowHeaderArea
        Public ReadOnly Property ColumnHeader As ColumnHeaderArea
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Cells As CellCollection

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _rowCount Then RemoveCells(Function(r, c) r >= value)
                _rowCount = value
                If ActiveRow >= _rowCount Then ActiveRow = -1
                Changed(True)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnList.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _columnList.Count Then
                    _columnList.RemoveRange(value, _columnList.Count - value)
                    RemoveCells(Function(r, c) c >= value)
                End If
                While _columnList.Count < value
                    _columnList.Add(New Column(Me, _columnList.Count))
                End While
                Changed(True)
            End Set
        End Property

        ' Back to an empty sheet: no rows, no columns, no values.
        Public Sub Reset()
            _cellMap.Clear()
            _columnList.Clear()
            _rowCount = 0
            ActiveRow = -1
            Changed(True)
        End Sub

        ' The last row index that holds a value other than Nothing, DBNull or ""; -1 if none does.
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each kv In _cellMap
                If Not IsEmpty(kv.Value.Value) Then last = Math.Max(last, CInt(kv.Key >> 16))
            Next
            Return last
        End Function

        ' Makes (row, column) the active cell, which the grid highlights.
        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRow = row
            ActiveColumn = column
            Changed(False)
        End Sub

        Friend Function GetCell(row As Integer, column As Integer) As Cell
            If row < 0 OrElse column < 0 OrElse column > &HFFFF Then Throw New ArgumentOutOfRangeException()
            Dim key = (CLng(row) << 16) Or column
            Dim c As Cell = Nothing
            If Not _cellMap.TryGetValue(key, c) Then
                c = New Cell(Me)
                _cellMap(key) = c
            End If
            Return c
        End Function

        ' The cell's value if it was ever set, without creating it.
        Friend Function PeekValue(row As Integer, column As Integer) As Object
            Dim c As Cell = Nothing
            Return If(_cellMap.TryGetValue((CLng(row) << 16) Or column, c), c.Value, Nothing)
        End Function

        Friend Sub Changed(layout As Boolean)
            Owner?.SheetChanged(Me, layout)
        End Sub

        Private Shared Function IsEmpty(v As Object) As Boolean
            Return v Is Nothing OrElse v Is DBNull.Value OrElse (TypeOf v Is String AndAlso CStr(v) = "")
        End Function

        Private Sub RemoveCells(match As Func(Of Integer, Integer, Boolean))
            For Each key In _cellMap.Keys.Where(Function(k) match(CInt(k >> 16), CInt(k And &HFFFF))).ToList()
                _cellMap.Remove(key)
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread
        Private ReadOnly _sheets As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _sheets(index)
            End Get
        End Property

        Friend ReadOnly Property Count As Integer
            Get
                Return _sheets.Count
            End Get
        End Property

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                s.Owner = _owner
                _sheets.Add(s)
            Next
            _owner.SheetChanged(_owner.ActiveSheet, True)
        End Sub
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer, columnHeader As Boolean, button As MouseButtons)
            Me.Row = row
            Me.Column = column
            Me.ColumnHeader = columnHeader
            Me.Button = button
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property Button As MouseButtons
    End Class

    ''' <summary>
    ''' A grid that draws its active sheet: column headers with the labels, row numbers, cells.
    ''' Clicks on cells and on column headers (any button) raise CellClick; a left click on a
    ''' CheckBoxCellType cell of an unlocked column ticks or unticks it.
    ''' </summary>
    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const HeaderHeight As Integer = 22
        Private Const RowHeight As Integer = 20
        Private Const RowHeaderWidth As Integer = 40
        Private Const CheckSize As Integer = 13

        Private ReadOnly _vbar As New VScrollBar
        Private ReadOnly _hbar As New HScrollBar
        Private _vNeeded, _hNeeded As Boolean
        Private _activeSheetIndex As Integer
        Private _dataSource As Object
        Private _borderStyle As BorderStyle

        Public Event CellClick As EventHandler(Of CellClickEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                     ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Sheets = New SheetViewCollection(Me)
            _vbar.Visible = False
            _hbar.Visible = False
            _hbar.SmallChange = 20
            AddHandler _vbar.ValueChanged, Sub() Invalidate()
            AddHandler _hbar.ValueChanged, Sub() Invalidate()
            Controls.Add(_vbar)
            Controls.Add(_hbar)
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New SpreadScrollBar
        Public ReadOnly Property VerticalScrollBar As New SpreadScrollBar
        Public Property FocusRenderer As FlatFocusIndicatorRenderer
        Public Property Skin As DefaultSpreadSkins
        ''' <summary>
        ''' No tab strip is drawn whatever this is set to, and SheetName is never shown. In Spread,
        ''' Always displays the sheet tabs.
        ''' </summary>
        Public Property TabStripPolicy As TabStripPolicy

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return If(_activeSheetIndex < Sheets.Count, Sheets(_activeSheetIndex), Nothing)
            End Get
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeSheetIndex
            End Get
            Set(value As Integer)
                _activeSheetIndex = value
                _vbar.Value = 0
                _hbar.Value = 0
                UpdateScrollBars()
            End Set
        End Property

        ' A DataTable fills the active sheet: one column per table column, labelled with its name,
        ' and one row per table row. Nothing (or anything else) leaves the sheet empty.
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                ' Values are copied into the cells once, so later changes to the table are not
                ' shown and cell changes never reach the table, unlike Spread's bound sheet.
                ' DBNull values are skipped, so those cells read back as Nothing.
                _dataSource = value
                Dim sheet = ActiveSheet
                If sheet Is Nothing Then Return
                Dim table = TryCast(value, DataTable)
                sheet.RowCount = 0
                sheet.ColumnCount = If(table Is Nothing, 0, table.Columns.Count)
                If table Is Nothing Then Return
                For c = 0 To table.Columns.Count - 1
                    sheet.Columns(c).Label = table.Columns(c).ColumnName
                Next
                sheet.RowCount = table.Rows.Count
                For r = 0 To table.Rows.Count - 1
                    For c = 0 To table.Columns.Count - 1
                        Dim v = table.Rows(r)(c)
                        If v IsNot DBNull.Value Then sheet.Cells(r, c).Value = v
                    Next
                Next
            End Set
        End Property

        ' Scrolls the sheet so that row is the first row shown.
        Public Sub SetViewportTopRow(sheetIndex As Integer, row As Integer)
            ' Only the active sheet can be scrolled here, and for any other index the call does
            ' nothing. Spread keeps a viewport position for each sheet.
            If sheetIndex <> _activeSheetIndex Then Return
            UpdateScrollBars()
            If _vNeeded Then _vbar.Value = Math.Max(0, Math.Min(row, MaxTopRow()))
        End Sub

        Friend Sub SheetChanged(sheet As SheetView, layout As Boolean)
            If sheet Is Nothing OrElse sheet IsNot ActiveSheet Then Return
            If layout Then UpdateScrollBars() Else Invalidate()
        End Sub

        Private ReadOnly Property TopRow As Integer
            Get
                Return If(_vNeeded, _vbar.Value, 0)
            End Get
        End Property

        Private ReadOnly Property LeftOffset As Integer
            Get
                Return If(_hNeeded, _hbar.Value, 0)
            End Get
        End Property

        Private ReadOnly Property DataRight As Integer
            Get
                Return ClientSize.Width - If(_vNeeded, _vbar.Width, 0)
            End Get
        End Property

        Private ReadOnly Property DataBottom As Integer
            Get
                Return ClientSize.Height - If(_hNeeded, _hbar.Height, 0)
            End Get
        End Property

        Private Function VisibleRows() As Integer
            Return Math.Max(1, (DataBottom - HeaderHeight) \ RowHeight)
        End Function

        Private Function MaxTopRow() As Integer
            Dim sheet = ActiveSheet
            Return If(sheet Is Nothing, 0, Math.Max(0, sheet.RowCount - VisibleRows()))
        End Function

        Private Function TotalWidth(sheet As SheetView) As Integer
            Dim w = 0
            For c = 0 To sheet.ColumnCount - 1
                w += CInt(sheet.Columns(c).Width)
            Next
            Return w
        End Function

        Private Sub UpdateScrollBars()
            Dim sheet = ActiveSheet
            Dim rows = If(sheet Is Nothing, 0, sheet.RowCount)
            Dim width = If(sheet Is Nothing, 0, TotalWidth(sheet))
            _vNeeded = False
            _hNeeded = False
            ' Each bar takes room from the other, so decide twice.
            For pass = 1 To 2
                _vNeeded = HeaderHeight + rows * RowHeight > DataBottom
                _hNeeded = RowHeaderWidth + width > DataRight
            Next
            Dim visible = VisibleRows()
            _vbar.Maximum = Math.Max(0, rows - 1)
            _vbar.LargeChange = visible
            _vbar.Value = Math.Min(_vbar.Value, MaxTopRow())
            Dim viewWidth = Math.Max(1, DataRight - RowHeaderWidth)
            _hbar.Maximum = Math.Max(0, width - 1)
            _hbar.LargeChange = viewWidth
            _hbar.Value = Math.Max(0, Math.Min(_hbar.Value, width - viewWidth))
            _vbar.SetBounds(ClientSize.Width - _vbar.Width, 0, _vbar.Width, DataBottom)
            _hbar.SetBounds(0, ClientSize.Height - _hbar.Height, DataRight, _hbar.Height)
            _vbar.Visible = _vNeeded
            _hbar.Visible = _hNeeded
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBars()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(BackColor)
            Dim sheet = ActiveSheet
            If sheet IsNot Nothing Then
                Dim top = TopRow
                Dim bottom = DataBottom
                g.SetClip(New Rectangle(RowHeaderWidth, 0, Math.Max(0, DataRight - RowHeaderWidth), bottom))
                Dim x = RowHeaderWidth - LeftOffset
                For c = 0 To sheet.ColumnCount - 1
                    Dim col = sheet.Columns(c)
                    Dim w = CInt(col.Width)
                    If w > 0 AndAlso x + w > RowHeaderWidth AndAlso x < DataRight Then
                        DrawHeader(g, New Rectangle(x, 0, w, HeaderHeight), col.Label)
                        Dim y = HeaderHeight
                        Dim r = top
                        While r < sheet.RowCount AndAlso y < bottom
                            DrawCell(g, sheet, r, col, New Rectangle(x, y, w, RowHeight))
                            y += RowHeight
                            r += 1
                        End While
                    End If
                    x += w
                Next
                g.ResetClip()
                DrawHeader(g, New Rectangle(0, 0, RowHeaderWidth, HeaderHeight), "")
                Dim rowY = HeaderHeight
                Dim row = top
                While row < sheet.RowCount AndAlso rowY < bottom
                    DrawHeader(g, New Rectangle(0, rowY, RowHeaderWidth, RowHeight), (row + 1).ToString())
                    rowY += RowHeight
                    row += 1
                End While
            End If
            If _borderStyle <> BorderStyle.None Then
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawHeader(g As Graphics, rc As Rectangle, text As String)
            g.FillRectangle(SystemBrushes.Control, rc)
            g.DrawLine(SystemPens.ControlDark, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            g.DrawLine(SystemPens.ControlDark, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center,
                                              .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                g.DrawString(text, Font, SystemBrushes.ControlText, rc, sf)
            End Using
        End Sub

        Private Sub DrawCell(g As Graphics, sheet As SheetView, row As Integer, col As Column, rc As Rectangle)
            Dim active = row = sheet.ActiveRow AndAlso col.Index = sheet.ActiveColumn
            g.FillRectangle(If(active, Brushes.LightSteelBlue, SystemBrushes.Window), rc)
            g.DrawLine(Pens.LightGray, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            g.DrawLine(Pens.LightGray, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            Dim value = sheet.PeekValue(row, col.Index)
            If TypeOf col.CellType Is CellType.CheckBoxCellType Then
                Dim box As New Rectangle(rc.Left + (rc.Width - CheckSize) \ 2, rc.Top + (rc.Height - CheckSize) \ 2, CheckSize, CheckSize)
                ' The Picture images of CheckBoxCellType are never used, and every box is drawn
                ' with ControlPaint. Spread paints the chosen images instead.
                ControlPaint.DrawCheckBox(g, box, If(IsTicked(value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf value IsNot Nothing Then
                ' Only Center is honoured, so General and Left both align left here. In Spread,
                ' General puts numbers on the right.
                Dim align = If(col.HorizontalAlignment = CellHorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Near)
                Dim saved = g.Clip
                g.IntersectClip(rc)
                Using sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center,
                                                  .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                    g.DrawString(Convert.ToString(value), Font, SystemBrushes.WindowText, rc, sf)
                End Using
                g.Clip = saved
            End If
        End Sub

        Private Shared Function IsTicked(value As Object) As Boolean
            Return TypeOf value Is Boolean AndAlso CBool(value)
        End Function

        ' Finds the column under p and, below the header, the row; False when p is on no cell.
        Private Function HitTest(p As Point, ByRef row As Integer, ByRef column As Integer, ByRef header As Boolean) As Boolean
            Dim sheet = ActiveSheet
            ' Clicks on the row header or the corner return here, so they raise no CellClick.
            ' Spread reports row-header clicks as well.
            If sheet Is Nothing OrElse p.X < RowHeaderWidth OrElse p.X >= DataRight OrElse p.Y >= DataBottom Then Return False
            Dim x = RowHeaderWidth - LeftOffset
            column = -1
            For c = 0 To sheet.ColumnCount - 1
                Dim w = CInt(sheet.Columns(c).Width)
                If p.X >= x AndAlso p.X < x + w Then column = c : Exit For
                x += w
            Next
            If column < 0 Then Return False
            header = p.Y < HeaderHeight
            row = If(header, 0, TopRow + (p.Y - HeaderHeight) \ RowHeight)
            Return header OrElse row < sheet.RowCount
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim row, column As Integer
            Dim header As Boolean
            If Not HitTest(e.Location, row, column, header) Then Return
            Dim sheet = ActiveSheet
            ' No in-cell editor exists here, so text cells cannot be typed into and only check-box
            ' cells change on a click. In Spread, unlocked cells open an editor.
            If Not header Then
                sheet.SetActiveCell(row, column)
                Dim col = sheet.Columns(column)
                If e.Button = MouseButtons.Left AndAlso TypeOf col.CellType Is CellType.CheckBoxCellType AndAlso Not col.Locked Then
                    sheet.Cells(row, column).Value = Not IsTicked(sheet.PeekValue(row, column))
                End If
            End If
            RaiseEvent CellClick(Me, New CellClickEventArgs(row, column, header, e.Button))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _vNeeded Then _vbar.Value = Math.Max(0, Math.Min(MaxTopRow(), _vbar.Value - Math.Sign(e.Delta) * 3))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
