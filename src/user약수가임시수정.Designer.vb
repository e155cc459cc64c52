<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class user약수가임시수정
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
        Me.btnConv = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'btnConv
        '
        Me.btnConv.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.btnConv.Appearance.Options.UseFont = True
        Me.btnConv.Location = New System.Drawing.Point(3, 3)
        Me.btnConv.Name = "btnConv"
        Me.btnConv.Size = New System.Drawing.Size(150, 43)
        Me.btnConv.TabIndex = 0
        Me.btnConv.Text = "약수가 변환"
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.Location = New System.Drawing.Point(228, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(206, 21)
        Me.TextBox1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(179, 30)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(373, 14)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "백업 (.dtz) 파일을 텍스트 박스에 끌어 놓으면 test데이터 베이스에 복원됩니다."
        '
        'user약수가임시수정
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnConv)
        Me.Name = "user약수가임시수정"
        Me.Size = New System.Drawing.Size(724, 570)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnConv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
