<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class User약수가추가
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
    'Windows Form 디자이너에는 다음 프로시저가 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSyy = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSmm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSdd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel6 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSCode = New DevExpress.XtraEditors.TextEdit()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtECode = New DevExpress.XtraEditors.TextEdit()
        Me.StackPanel5 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.chkKibon = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAdd = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel8 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkYang = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkHan = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel1.SuspendLayout()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.txtSyy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel6.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.txtSCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.txtECode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel5.SuspendLayout()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKibon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.StackPanel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(443, 205)
        Me.Panel1.TabIndex = 6
        '
        'StackPanel4
        '
        Me.StackPanel4.Controls.Add(Me.StackPanel1)
        Me.StackPanel4.Controls.Add(Me.StackPanel5)
        Me.StackPanel4.Controls.Add(Me.StackPanel6)
        Me.StackPanel4.Controls.Add(Me.StackPanel2)
        Me.StackPanel4.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel4.Location = New System.Drawing.Point(3, 14)
        Me.StackPanel4.Name = "StackPanel4"
        Me.StackPanel4.Size = New System.Drawing.Size(427, 181)
        Me.StackPanel4.TabIndex = 10
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.LabelControl1)
        Me.StackPanel1.Controls.Add(Me.txtSyy)
        Me.StackPanel1.Controls.Add(Me.LabelControl2)
        Me.StackPanel1.Controls.Add(Me.txtSmm)
        Me.StackPanel1.Controls.Add(Me.LabelControl3)
        Me.StackPanel1.Controls.Add(Me.txtSdd)
        Me.StackPanel1.Controls.Add(Me.LabelControl4)
        Me.StackPanel1.Location = New System.Drawing.Point(34, 3)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(359, 27)
        Me.StackPanel1.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 1)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "기준일자"
        '
        'txtSyy
        '
        Me.txtSyy.Location = New System.Drawing.Point(73, 3)
        Me.txtSyy.Name = "txtSyy"
        Me.txtSyy.Properties.MaxLength = 4
        Me.txtSyy.Size = New System.Drawing.Size(48, 20)
        Me.txtSyy.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(127, 1)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(16, 24)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "년"
        '
        'txtSmm
        '
        Me.txtSmm.Location = New System.Drawing.Point(149, 3)
        Me.txtSmm.Name = "txtSmm"
        Me.txtSmm.Properties.MaxLength = 2
        Me.txtSmm.Size = New System.Drawing.Size(32, 20)
        Me.txtSmm.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(187, 1)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(16, 24)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "월"
        '
        'txtSdd
        '
        Me.txtSdd.Location = New System.Drawing.Point(209, 3)
        Me.txtSdd.Name = "txtSdd"
        Me.txtSdd.Properties.MaxLength = 2
        Me.txtSdd.Size = New System.Drawing.Size(32, 20)
        Me.txtSdd.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(247, 1)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(16, 24)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "일"
        '
        'StackPanel6
        '
        Me.StackPanel6.Controls.Add(Me.StackPanel3)
        Me.StackPanel6.Controls.Add(Me.chkAll)
        Me.StackPanel6.Controls.Add(Me.StackPanel8)
        Me.StackPanel6.Location = New System.Drawing.Point(31, 63)
        Me.StackPanel6.Name = "StackPanel6"
        Me.StackPanel6.Size = New System.Drawing.Size(364, 52)
        Me.StackPanel6.TabIndex = 4
        '
        'StackPanel3
        '
        Me.StackPanel3.Controls.Add(Me.LabelControl5)
        Me.StackPanel3.Controls.Add(Me.txtSCode)
        Me.StackPanel3.Location = New System.Drawing.Point(3, 9)
        Me.StackPanel3.Name = "StackPanel3"
        Me.StackPanel3.Size = New System.Drawing.Size(248, 34)
        Me.StackPanel3.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "시작코드"
        '
        'txtSCode
        '
        Me.txtSCode.Location = New System.Drawing.Point(73, 7)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.Size = New System.Drawing.Size(168, 20)
        Me.txtSCode.TabIndex = 3
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.LabelControl6)
        Me.StackPanel2.Controls.Add(Me.txtECode)
        Me.StackPanel2.Location = New System.Drawing.Point(34, 121)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(359, 34)
        Me.StackPanel2.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(64, 24)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "종료코드"
        '
        'txtECode
        '
        Me.txtECode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtECode.Location = New System.Drawing.Point(73, 7)
        Me.txtECode.Name = "txtECode"
        Me.txtECode.Size = New System.Drawing.Size(168, 20)
        Me.txtECode.TabIndex = 3
        '
        'StackPanel5
        '
        Me.StackPanel5.Controls.Add(Me.chkAdd)
        Me.StackPanel5.Controls.Add(Me.chkKibon)
        Me.StackPanel5.Location = New System.Drawing.Point(74, 36)
        Me.StackPanel5.Name = "StackPanel5"
        Me.StackPanel5.Size = New System.Drawing.Size(278, 21)
        Me.StackPanel5.TabIndex = 11
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(257, 14)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkAll.Properties.Appearance.Options.UseFont = True
        Me.chkAll.Properties.Caption = "전체"
        Me.chkAll.Size = New System.Drawing.Size(64, 23)
        Me.chkAll.TabIndex = 7
        '
        'chkKibon
        '
        Me.chkKibon.Location = New System.Drawing.Point(160, -1)
        Me.chkKibon.Name = "chkKibon"
        Me.chkKibon.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkKibon.Properties.Appearance.Options.UseFont = True
        Me.chkKibon.Properties.Caption = "기본자료포함"
        Me.chkKibon.Size = New System.Drawing.Size(138, 23)
        Me.chkKibon.TabIndex = 5
        '
        'chkAdd
        '
        Me.chkAdd.Location = New System.Drawing.Point(3, -1)
        Me.chkAdd.Name = "chkAdd"
        Me.chkAdd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.chkAdd.Properties.Appearance.Options.UseFont = True
        Me.chkAdd.Properties.Caption = "추가자료만 변환"
        Me.chkAdd.Size = New System.Drawing.Size(151, 23)
        Me.chkAdd.TabIndex = 6
        '
        'StackPanel8
        '
        Me.StackPanel8.Controls.Add(Me.chkYang)
        Me.StackPanel8.Controls.Add(Me.chkHan)
        Me.StackPanel8.Location = New System.Drawing.Point(327, 13)
        Me.StackPanel8.Name = "StackPanel8"
        Me.StackPanel8.Size = New System.Drawing.Size(140, 26)
        Me.StackPanel8.TabIndex = 7
        Me.StackPanel8.Visible = False
        '
        'chkYang
        '
        Me.chkYang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkYang.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkYang.Checked = True
        Me.chkYang.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYang.CheckValue = "Y"
        Me.chkYang.Location = New System.Drawing.Point(3, 3)
        Me.chkYang.Name = "chkYang"
        Me.chkYang.Size = New System.Drawing.Size(64, 19)
        Me.chkYang.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkYang.TabIndex = 5
        Me.chkYang.Text = "양방"
        '
        'chkHan
        '
        Me.chkHan.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHan.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkHan.Location = New System.Drawing.Point(73, 3)
        Me.chkHan.Name = "chkHan"
        Me.chkHan.Size = New System.Drawing.Size(64, 19)
        Me.chkHan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkHan.TabIndex = 6
        Me.chkHan.Text = "한방"
        '
        'User약수가추가
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "User약수가추가"
        Me.Size = New System.Drawing.Size(443, 205)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.txtSyy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel6.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        CType(Me.txtSCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.txtECode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel5.ResumeLayout(False)
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKibon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSyy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSmm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSdd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel6 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtECode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StackPanel5 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkKibon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAdd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHan As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkYang As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents StackPanel8 As DevExpress.Utils.Layout.StackPanel
End Class
