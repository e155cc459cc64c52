<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class User단가변환
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StackPanel5 = New DevExpress.Utils.Layout.StackPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIlban2 = New DevExpress.XtraEditors.TextEdit()
        Me.chkIlDanga = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtJabo1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtJabo2 = New DevExpress.XtraEditors.TextEdit()
        Me.chkJbDanga = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.DatePicker = New DevExpress.XtraEditors.DateEdit()
        Me.DateFilterCheck = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBase = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel7 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel6 = New DevExpress.Utils.Layout.StackPanel()
        Me.optGasanAll = New DevExpress.XtraEditors.CheckEdit()
        Me.optGasan1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optGasan2 = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel9 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFCode = New DevExpress.XtraEditors.TextEdit()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel10 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLCode = New DevExpress.XtraEditors.TextEdit()
        Me.StackPanel8 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkYang = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.HanBangCheck = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.YakguCombo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtIlban1 = New DevExpress.XtraEditors.TextEdit()
        Me.Panel1.SuspendLayout()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.txtIlban2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIlDanga.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.txtJabo1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJabo2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkJbDanga.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.DatePicker.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatePicker.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateFilterCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel7.SuspendLayout()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel6.SuspendLayout()
        CType(Me.optGasanAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGasan1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGasan2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel9.SuspendLayout()
        CType(Me.txtFCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel10.SuspendLayout()
        CType(Me.txtLCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel8.SuspendLayout()
        CType(Me.YakguCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIlban1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.StackPanel5)
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(493, 390)
        Me.Panel1.TabIndex = 6
        '
        'StackPanel5
        '
        Me.StackPanel5.Controls.Add(Me.Panel2)
        Me.StackPanel5.Controls.Add(Me.StackPanel3)
        Me.StackPanel5.Controls.Add(Me.StackPanel4)
        Me.StackPanel5.Controls.Add(Me.StackPanel7)
        Me.StackPanel5.Controls.Add(Me.StackPanel6)
        Me.StackPanel5.Controls.Add(Me.StackPanel9)
        Me.StackPanel5.Controls.Add(Me.StackPanel10)
        Me.StackPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel5.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel5.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel5.Name = "StackPanel5"
        Me.StackPanel5.Size = New System.Drawing.Size(493, 390)
        Me.StackPanel5.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabelControl9)
        Me.Panel2.Controls.Add(Me.LabelControl10)
        Me.Panel2.Controls.Add(Me.StackPanel2)
        Me.Panel2.Location = New System.Drawing.Point(25, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(443, 52)
        Me.Panel2.TabIndex = 10
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(88, -4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(42, 19)
        Me.LabelControl9.TabIndex = 8
        Me.LabelControl9.Text = "재료대"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(156, -4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 19)
        Me.LabelControl10.TabIndex = 9
        Me.LabelControl10.Text = "행위료"
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.LabelControl3)
        Me.StackPanel2.Controls.Add(Me.txtIlban1)
        Me.StackPanel2.Controls.Add(Me.txtIlban2)
        Me.StackPanel2.Controls.Add(Me.chkIlDanga)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 5)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(436, 45)
        Me.StackPanel2.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "일반단가"
        '
        'txtIlban2
        '
        Me.txtIlban2.Location = New System.Drawing.Point(142, 12)
        Me.txtIlban2.Name = "txtIlban2"
        Me.txtIlban2.Size = New System.Drawing.Size(63, 20)
        Me.txtIlban2.TabIndex = 3
        '
        'chkIlDanga
        '
        Me.chkIlDanga.EditValue = True
        Me.chkIlDanga.Location = New System.Drawing.Point(211, 11)
        Me.chkIlDanga.Name = "chkIlDanga"
        Me.chkIlDanga.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkIlDanga.Properties.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkIlDanga.Properties.Appearance.Options.UseFont = True
        Me.chkIlDanga.Properties.Appearance.Options.UseForeColor = True
        Me.chkIlDanga.Properties.Caption = "일반단가변환"
        Me.chkIlDanga.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.chkIlDanga.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkIlDanga.Size = New System.Drawing.Size(111, 23)
        Me.chkIlDanga.TabIndex = 5
        '
        'StackPanel3
        '
        Me.StackPanel3.Controls.Add(Me.LabelControl4)
        Me.StackPanel3.Controls.Add(Me.txtJabo1)
        Me.StackPanel3.Controls.Add(Me.txtJabo2)
        Me.StackPanel3.Controls.Add(Me.chkJbDanga)
        Me.StackPanel3.Location = New System.Drawing.Point(28, 61)
        Me.StackPanel3.Name = "StackPanel3"
        Me.StackPanel3.Size = New System.Drawing.Size(437, 45)
        Me.StackPanel3.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(3, 10)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "자보단가"
        '
        'txtJabo1
        '
        Me.txtJabo1.Location = New System.Drawing.Point(73, 12)
        Me.txtJabo1.Name = "txtJabo1"
        Me.txtJabo1.Size = New System.Drawing.Size(63, 20)
        Me.txtJabo1.TabIndex = 5
        '
        'txtJabo2
        '
        Me.txtJabo2.Location = New System.Drawing.Point(142, 12)
        Me.txtJabo2.Name = "txtJabo2"
        Me.txtJabo2.Size = New System.Drawing.Size(63, 20)
        Me.txtJabo2.TabIndex = 6
        '
        'chkJbDanga
        '
        Me.chkJbDanga.EditValue = True
        Me.chkJbDanga.Location = New System.Drawing.Point(211, 11)
        Me.chkJbDanga.Name = "chkJbDanga"
        Me.chkJbDanga.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkJbDanga.Properties.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkJbDanga.Properties.Appearance.Options.UseFont = True
        Me.chkJbDanga.Properties.Appearance.Options.UseForeColor = True
        Me.chkJbDanga.Properties.Caption = "자보단가변환"
        Me.chkJbDanga.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.chkJbDanga.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkJbDanga.Size = New System.Drawing.Size(111, 23)
        Me.chkJbDanga.TabIndex = 7
        '
        'StackPanel4
        '
        Me.StackPanel4.Controls.Add(Me.LabelControl5)
        Me.StackPanel4.Controls.Add(Me.DatePicker)
        Me.StackPanel4.Controls.Add(Me.DateFilterCheck)
        Me.StackPanel4.Controls.Add(Me.chkBase)
        Me.StackPanel4.Location = New System.Drawing.Point(28, 112)
        Me.StackPanel4.Name = "StackPanel4"
        Me.StackPanel4.Size = New System.Drawing.Size(437, 45)
        Me.StackPanel4.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(3, 10)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "적용일자"
        '
        'DatePicker
        '
        Me.DatePicker.EditValue = New Date(2023, 8, 2, 14, 6, 51, 0)
        Me.DatePicker.Location = New System.Drawing.Point(73, 12)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DatePicker.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DatePicker.Properties.MaskSettings.Set("mask", "d")
        Me.DatePicker.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.DatePicker.Properties.ReadOnly = True
        Me.DatePicker.Size = New System.Drawing.Size(132, 20)
        Me.DatePicker.TabIndex = 2
        '
        'DateFilterCheck
        '
        Me.DateFilterCheck.Location = New System.Drawing.Point(211, 11)
        Me.DateFilterCheck.Name = "DateFilterCheck"
        Me.DateFilterCheck.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DateFilterCheck.Properties.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.DateFilterCheck.Properties.Appearance.Options.UseFont = True
        Me.DateFilterCheck.Properties.Appearance.Options.UseForeColor = True
        Me.DateFilterCheck.Properties.Caption = "적용일자별"
        Me.DateFilterCheck.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.DateFilterCheck.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DateFilterCheck.Size = New System.Drawing.Size(94, 23)
        Me.DateFilterCheck.TabIndex = 8
        '
        'chkBase
        '
        Me.chkBase.Location = New System.Drawing.Point(311, 11)
        Me.chkBase.Name = "chkBase"
        Me.chkBase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkBase.Properties.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkBase.Properties.Appearance.Options.UseFont = True
        Me.chkBase.Properties.Appearance.Options.UseForeColor = True
        Me.chkBase.Properties.Caption = "기본자료포함"
        Me.chkBase.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.chkBase.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkBase.Size = New System.Drawing.Size(111, 23)
        Me.chkBase.TabIndex = 9
        '
        'StackPanel7
        '
        Me.StackPanel7.Controls.Add(Me.LabelControl6)
        Me.StackPanel7.Controls.Add(Me.YakguCombo)
        Me.StackPanel7.Location = New System.Drawing.Point(28, 163)
        Me.StackPanel7.Name = "StackPanel7"
        Me.StackPanel7.Size = New System.Drawing.Size(436, 37)
        Me.StackPanel7.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(3, 1)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(64, 34)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "코드구분"
        '
        'StackPanel6
        '
        Me.StackPanel6.Controls.Add(Me.optGasanAll)
        Me.StackPanel6.Controls.Add(Me.optGasan1)
        Me.StackPanel6.Controls.Add(Me.optGasan2)
        Me.StackPanel6.Location = New System.Drawing.Point(92, 206)
        Me.StackPanel6.Name = "StackPanel6"
        Me.StackPanel6.Size = New System.Drawing.Size(308, 35)
        Me.StackPanel6.TabIndex = 1
        '
        'optGasanAll
        '
        Me.optGasanAll.EditValue = True
        Me.optGasanAll.Location = New System.Drawing.Point(3, 6)
        Me.optGasanAll.Name = "optGasanAll"
        Me.optGasanAll.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.optGasanAll.Properties.Appearance.Options.UseFont = True
        Me.optGasanAll.Properties.Caption = "전체"
        Me.optGasanAll.Properties.CheckBoxOptions.Style = CType(2, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        Me.optGasanAll.Properties.RadioGroupIndex = 1
        Me.optGasanAll.Size = New System.Drawing.Size(58, 23)
        Me.optGasanAll.TabIndex = 0
        '
        'optGasan1
        '
        Me.optGasan1.Location = New System.Drawing.Point(67, 6)
        Me.optGasan1.Name = "optGasan1"
        Me.optGasan1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.optGasan1.Properties.Appearance.Options.UseFont = True
        Me.optGasan1.Properties.Caption = "재료대"
        Me.optGasan1.Properties.CheckBoxOptions.Style = CType(2, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        Me.optGasan1.Properties.RadioGroupIndex = 1
        Me.optGasan1.Size = New System.Drawing.Size(65, 23)
        Me.optGasan1.TabIndex = 0
        Me.optGasan1.TabStop = False
        '
        'optGasan2
        '
        Me.optGasan2.Location = New System.Drawing.Point(138, 6)
        Me.optGasan2.Name = "optGasan2"
        Me.optGasan2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.optGasan2.Properties.Appearance.Options.UseFont = True
        Me.optGasan2.Properties.Caption = "행위료"
        Me.optGasan2.Properties.CheckBoxOptions.Style = CType(2, DevExpress.XtraEditors.Controls.CheckBoxStyle)
        Me.optGasan2.Properties.RadioGroupIndex = 1
        Me.optGasan2.Size = New System.Drawing.Size(67, 23)
        Me.optGasan2.TabIndex = 0
        Me.optGasan2.TabStop = False
        '
        'StackPanel9
        '
        Me.StackPanel9.Controls.Add(Me.LabelControl7)
        Me.StackPanel9.Controls.Add(Me.txtFCode)
        Me.StackPanel9.Controls.Add(Me.chkAll)
        Me.StackPanel9.Location = New System.Drawing.Point(27, 247)
        Me.StackPanel9.Name = "StackPanel9"
        Me.StackPanel9.Size = New System.Drawing.Size(439, 52)
        Me.StackPanel9.TabIndex = 9
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 14)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "시작코드"
        '
        'txtFCode
        '
        Me.txtFCode.Location = New System.Drawing.Point(73, 16)
        Me.txtFCode.Name = "txtFCode"
        Me.txtFCode.Size = New System.Drawing.Size(168, 20)
        Me.txtFCode.TabIndex = 3
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(247, 14)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkAll.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.chkAll.Properties.Appearance.Options.UseFont = True
        Me.chkAll.Properties.Appearance.Options.UseForeColor = True
        Me.chkAll.Properties.Caption = "전체"
        Me.chkAll.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.chkAll.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkAll.Size = New System.Drawing.Size(54, 23)
        Me.chkAll.TabIndex = 8
        '
        'StackPanel10
        '
        Me.StackPanel10.Controls.Add(Me.LabelControl8)
        Me.StackPanel10.Controls.Add(Me.txtLCode)
        Me.StackPanel10.Controls.Add(Me.StackPanel8)
        Me.StackPanel10.Location = New System.Drawing.Point(26, 305)
        Me.StackPanel10.Name = "StackPanel10"
        Me.StackPanel10.Size = New System.Drawing.Size(441, 52)
        Me.StackPanel10.TabIndex = 8
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 14)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.Text = "종료코드"
        '
        'txtLCode
        '
        Me.txtLCode.Location = New System.Drawing.Point(73, 16)
        Me.txtLCode.Name = "txtLCode"
        Me.txtLCode.Size = New System.Drawing.Size(168, 20)
        Me.txtLCode.TabIndex = 3
        '
        'StackPanel8
        '
        Me.StackPanel8.Controls.Add(Me.chkYang)
        Me.StackPanel8.Controls.Add(Me.HanBangCheck)
        Me.StackPanel8.Location = New System.Drawing.Point(247, 13)
        Me.StackPanel8.Name = "StackPanel8"
        Me.StackPanel8.Size = New System.Drawing.Size(140, 26)
        Me.StackPanel8.TabIndex = 9
        Me.StackPanel8.Visible = False
        '
        'chkYang
        '
        '
        '
        '
        Me.chkYang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.chkYang.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkYang.Checked = True
        Me.chkYang.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYang.CheckValue = "Y"
        Me.chkYang.Location = New System.Drawing.Point(3, 3)
        Me.chkYang.Name = "chkYang"
        Me.chkYang.Size = New System.Drawing.Size(64, 19)
        Me.chkYang.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkYang.TabIndex = 5
        Me.chkYang.Text = "양방"
        '
        'HanBangCheck
        '
        '
        '
        '
        Me.HanBangCheck.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.HanBangCheck.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.HanBangCheck.Location = New System.Drawing.Point(73, 3)
        Me.HanBangCheck.Name = "HanBangCheck"
        Me.HanBangCheck.Size = New System.Drawing.Size(64, 19)
        Me.HanBangCheck.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.HanBangCheck.TabIndex = 6
        Me.HanBangCheck.Text = "한방"
        '
        'YakguCombo
        '
        Me.YakguCombo.Location = New System.Drawing.Point(73, 7)
        Me.YakguCombo.Name = "YakguCombo"
        Me.YakguCombo.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YakguCombo.Properties.Appearance.Options.UseFont = True
        Me.YakguCombo.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YakguCombo.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.YakguCombo.Properties.AutoHeight = False
        Me.YakguCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.YakguCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.YakguCombo.Size = New System.Drawing.Size(150, 23)
        Me.YakguCombo.TabIndex = 3
        '
        'txtIlban1
        '
        Me.txtIlban1.Location = New System.Drawing.Point(73, 12)
        Me.txtIlban1.Name = "txtIlban1"
        Me.txtIlban1.Size = New System.Drawing.Size(63, 20)
        Me.txtIlban1.TabIndex = 2
        '
        'User단가변환
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "User단가변환"
        Me.Size = New System.Drawing.Size(514, 408)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.txtIlban2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIlDanga.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        CType(Me.txtJabo1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJabo2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkJbDanga.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        Me.StackPanel4.PerformLayout()
        CType(Me.DatePicker.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatePicker.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateFilterCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel7.ResumeLayout(False)
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel6.ResumeLayout(False)
        CType(Me.optGasanAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGasan1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGasan2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel9.ResumeLayout(False)
        Me.StackPanel9.PerformLayout()
        CType(Me.txtFCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel10.ResumeLayout(False)
        Me.StackPanel10.PerformLayout()
        CType(Me.txtLCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel8.ResumeLayout(False)
        CType(Me.YakguCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIlban1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel6 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents optGasanAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DatePicker As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtJabo1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtJabo2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIlban2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optGasan1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGasan2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents StackPanel7 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel5 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel9 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StackPanel10 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkIlDanga As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkJbDanga As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DateFilterCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBase As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents StackPanel8 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents chkYang As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents HanBangCheck As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents YakguCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtIlban1 As DevExpress.XtraEditors.TextEdit
End Class
