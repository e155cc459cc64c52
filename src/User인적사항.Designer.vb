<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class User인적사항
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
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.PanelEx17 = New DevComponents.DotNetBar.PanelEx()
        Me.rdbh = New System.Windows.Forms.RadioButton()
        Me.txtInjukChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.sprSw = New FarPoint.Win.Spread.FpSpread()
        Me.sprSw_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx17.SuspendLayout()
        CType(Me.sprSw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSw_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx17
        '
        Me.PanelEx17.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx17.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx17.Controls.Add(Me.rdbh)
        Me.PanelEx17.Controls.Add(Me.txtInjukChart)
        Me.PanelEx17.Controls.Add(Me.LabelX14)
        Me.PanelEx17.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx17.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx17.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx17.Name = "PanelEx17"
        Me.PanelEx17.Size = New System.Drawing.Size(921, 60)
        Me.PanelEx17.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx17.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx17.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx17.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx17.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx17.Style.GradientAngle = 90
        Me.PanelEx17.TabIndex = 36
        '
        'rdbh
        '
        Me.rdbh.AutoSize = True
        Me.rdbh.BackColor = System.Drawing.Color.Transparent
        Me.rdbh.Checked = True
        Me.rdbh.Location = New System.Drawing.Point(208, 22)
        Me.rdbh.Name = "rdbh"
        Me.rdbh.Size = New System.Drawing.Size(191, 16)
        Me.rdbh.TabIndex = 5
        Me.rdbh.TabStop = True
        Me.rdbh.Text = "적용일자가 잘못 입력되었을 때"
        Me.rdbh.UseVisualStyleBackColor = False
        '
        'txtInjukChart
        '
        Me.txtInjukChart.Border.Class = "TextBoxBorder"
        Me.txtInjukChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInjukChart.Location = New System.Drawing.Point(91, 19)
        Me.txtInjukChart.Name = "txtInjukChart"
        Me.txtInjukChart.PreventEnterBeep = True
        Me.txtInjukChart.Size = New System.Drawing.Size(107, 21)
        Me.txtInjukChart.TabIndex = 17
        '
        'LabelX14
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelX14.Location = New System.Drawing.Point(21, 20)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(64, 23)
        Me.LabelX14.TabIndex = 16
        Me.LabelX14.Text = "차트번호"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'sprSw
        '
        Me.sprSw.AccessibleDescription = "sprSw, Sheet1, Row 0, Column 0, "
        Me.sprSw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSw.Location = New System.Drawing.Point(0, 60)
        Me.sprSw.Name = "sprSw"
        Me.sprSw.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSw_Sheet1})
        Me.sprSw.Size = New System.Drawing.Size(921, 519)
        Me.sprSw.TabIndex = 37
        '
        'sprSw_Sheet1
        '
        Me.sprSw_Sheet1.Reset()
        Me.sprSw_Sheet1.SheetName = "Sheet1"
        Me.sprSw_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSw_Sheet1.ColumnCount = 10
        Me.sprSw_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSw_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSw_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "피보험자"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "적용일자"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "전화번호"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "최초내원일"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "최종내원일"
        Me.sprSw_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "auto"
        Me.sprSw_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.sprSw_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSw_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprSw_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprSw_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprSw_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprSw_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprSw_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(2).Label = "유형"
        Me.sprSw_Sheet1.Columns.Get(2).Tag = "유형"
        Me.sprSw_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(2).Width = 40.0!
        Me.sprSw_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSw_Sheet1.Columns.Get(3).Label = "수진자명"
        Me.sprSw_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.sprSw_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(3).Width = 85.0!
        Me.sprSw_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSw_Sheet1.Columns.Get(4).Label = "피보험자"
        Me.sprSw_Sheet1.Columns.Get(4).Tag = "피보험자"
        Me.sprSw_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(4).Width = 85.0!
        Me.sprSw_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(5).Label = "적용일자"
        Me.sprSw_Sheet1.Columns.Get(5).Tag = "적용일자"
        Me.sprSw_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(5).Width = 149.0!
        Me.sprSw_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(6).Label = "전화번호"
        Me.sprSw_Sheet1.Columns.Get(6).Tag = "전화번호"
        Me.sprSw_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(6).Width = 120.0!
        Me.sprSw_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(7).Label = "최초내원일"
        Me.sprSw_Sheet1.Columns.Get(7).Tag = "최초내원일"
        Me.sprSw_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(7).Width = 100.0!
        Me.sprSw_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(8).Label = "최종내원일"
        Me.sprSw_Sheet1.Columns.Get(8).Tag = "최종내원일"
        Me.sprSw_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(8).Width = 100.0!
        Me.sprSw_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSw_Sheet1.Columns.Get(9).Label = "auto"
        Me.sprSw_Sheet1.Columns.Get(9).Tag = "auto"
        Me.sprSw_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSw_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSw_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSw_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSw_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSw_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'User인적사항
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sprSw)
        Me.Controls.Add(Me.PanelEx17)
        Me.Name = "User인적사항"
        Me.Size = New System.Drawing.Size(921, 579)
        Me.PanelEx17.ResumeLayout(False)
        Me.PanelEx17.PerformLayout()
        CType(Me.sprSw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSw_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx17 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents rdbh As System.Windows.Forms.RadioButton
    Friend WithEvents txtInjukChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprSw As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSw_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
