<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userLog
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.sprLog = New FarPoint.Win.Spread.FpSpread()
        Me.sprLog_간호기록 = New FarPoint.Win.Spread.SheetView()
        Me.sprLog_경과기록 = New FarPoint.Win.Spread.SheetView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.txtChart = New pelnodexControls.txtChartH()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpSymd = New System.Windows.Forms.DateTimePicker()
        Me.dtpEymd = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        CType(Me.sprLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLog_간호기록, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLog_경과기록, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprLog
        '
        Me.sprLog.AccessibleDescription = "FpSpread1, 경과기록, Row 0, Column 0, "
        Me.sprLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprLog.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprLog.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprLog.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprLog.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprLog.HorizontalScrollBar.TabIndex = 72
        Me.sprLog.Location = New System.Drawing.Point(0, 27)
        Me.sprLog.Name = "sprLog"
        Me.sprLog.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLog_간호기록, Me.sprLog_경과기록})
        Me.sprLog.Size = New System.Drawing.Size(808, 620)
        Me.sprLog.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprLog.TabIndex = 18
        Me.sprLog.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprLog.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprLog.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprLog.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprLog.VerticalScrollBar.TabIndex = 73
        '
        'sprLog_간호기록
        '
        Me.sprLog_간호기록.Reset()
        Me.sprLog_간호기록.SheetName = "간호기록"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprLog_간호기록.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLog_간호기록.ColumnCount = 10
        Me.sprLog_간호기록.RowCount = 1
        Me.sprLog_간호기록.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprLog_간호기록.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprLog_간호기록.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprLog_간호기록.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprLog_간호기록.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprLog_간호기록.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprLog_간호기록.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CType(Me.sprLog_간호기록.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprLog_간호기록.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprLog_간호기록.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_간호기록.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_간호기록.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprLog_간호기록.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_간호기록.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprLog_경과기록
        '
        Me.sprLog_경과기록.Reset()
        Me.sprLog_경과기록.SheetName = "경과기록"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprLog_경과기록.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLog_경과기록.ColumnCount = 10
        Me.sprLog_경과기록.RowCount = 1
        Me.sprLog_경과기록.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprLog_경과기록.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprLog_경과기록.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprLog_경과기록.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprLog_경과기록.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprLog_경과기록.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprLog_경과기록.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CType(Me.sprLog_경과기록.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprLog_경과기록.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprLog_경과기록.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprLog_경과기록.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprLog_경과기록.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprLog_경과기록.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprLog_경과기록.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmbGubun)
        Me.Panel7.Controls.Add(Me.btnExcel)
        Me.Panel7.Controls.Add(Me.txtChart)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.dtpSymd)
        Me.Panel7.Controls.Add(Me.dtpEymd)
        Me.Panel7.Controls.Add(Me.btnSearch)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(808, 27)
        Me.Panel7.TabIndex = 17
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.ForeColor = System.Drawing.Color.Green
        Me.btnExcel.Location = New System.Drawing.Point(730, 0)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(75, 26)
        Me.btnExcel.TabIndex = 18
        Me.btnExcel.Text = "엑셀저장"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'txtChart
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtChart.ButtonCustom.Symbol = ChrW(&HF00D)
        Me.txtChart.ButtonCustom.Visible = True
        Me.txtChart.ButtonCustom2.Symbol = ChrW(&HF002)
        Me.txtChart.ButtonCustom2.Visible = True
        Me.txtChart.Location = New System.Drawing.Point(272, 3)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(160, 21)
        Me.txtChart.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "기간"
        '
        'dtpSymd
        '
        Me.dtpSymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSymd.Location = New System.Drawing.Point(41, 3)
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(92, 21)
        Me.dtpSymd.TabIndex = 4
        '
        'dtpEymd
        '
        Me.dtpEymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEymd.Location = New System.Drawing.Point(139, 3)
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(92, 21)
        Me.dtpEymd.TabIndex = 5
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(434, 1)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(49, 25)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "조회"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(237, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "차트"
        '
        'cmbGubun
        '
        Me.cmbGubun.DisplayMember = "Text"
        Me.cmbGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGubun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGubun.FormattingEnabled = True
        Me.cmbGubun.ItemHeight = 16
        Me.cmbGubun.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cmbGubun.Location = New System.Drawing.Point(489, 3)
        Me.cmbGubun.Name = "cmbGubun"
        Me.cmbGubun.Size = New System.Drawing.Size(121, 22)
        Me.cmbGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbGubun.TabIndex = 19
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "간호기록"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "경과기록"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "초진차트"
        '
        'userLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sprLog)
        Me.Controls.Add(Me.Panel7)
        Me.Name = "userLog"
        Me.Size = New System.Drawing.Size(808, 647)
        CType(Me.sprLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLog_간호기록, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLog_경과기록, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sprLog As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprLog_간호기록 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprLog_경과기록 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnExcel As Button
    Friend WithEvents txtChart As pelnodexControls.txtChartH
    Friend WithEvents Label16 As Label
    Friend WithEvents dtpSymd As DateTimePicker
    Friend WithEvents dtpEymd As DateTimePicker
    Friend WithEvents btnSearch As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents cmbGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
End Class
