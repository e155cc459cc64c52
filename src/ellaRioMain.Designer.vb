<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ellaRioMain
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpDanga = New System.Windows.Forms.TabPage()
        Me.User단가변환1 = New User단가변환()
        Me.tpYsAdd = New System.Windows.Forms.TabPage()
        Me.User약수가추가1 = New User약수가추가()
        Me.tpInjuk = New System.Windows.Forms.TabPage()
        Me.User인적사항1 = New User인적사항()
        Me.tpLymd = New System.Windows.Forms.TabPage()
        Me.User최종내원일변환1 = New User최종내원일변환()
        Me.tpJagyuk = New System.Windows.Forms.TabPage()
        Me.User일괄자격확인1 = New User일괄자격확인()
        Me.tpLog = New System.Windows.Forms.TabPage()
        Me.UserLog1 = New userLog()
        Me.tpPiinfo = New System.Windows.Forms.TabPage()
        Me.UserPiinfo1 = New userPiinfo()
        Me.tpBlood = New System.Windows.Forms.TabPage()
        Me.User채혈정리1 = New user채혈정리()
        Me.tpYsTemp = New System.Windows.Forms.TabPage()
        Me.User약수가임시수정1 = New user약수가임시수정()
        Me.tpLab = New System.Windows.Forms.TabPage()
        Me.pnlDanga = New System.Windows.Forms.Panel()
        Me.btnDanga = New System.Windows.Forms.Button()
        Me.barDanga = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.pnlYsAdd = New System.Windows.Forms.Panel()
        Me.btnYsAdd = New System.Windows.Forms.Button()
        Me.barYsAdd = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.pnlInjuk = New System.Windows.Forms.Panel()
        Me.btnInjukSearch = New System.Windows.Forms.Button()
        Me.btnInjukDelete = New System.Windows.Forms.Button()
        Me.lblLab = New System.Windows.Forms.Label()
        Me.dtpLabFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpLabTo = New System.Windows.Forms.DateTimePicker()
        Me.chkLabComplete = New System.Windows.Forms.CheckBox()
        Me.barLab = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.btnLab = New System.Windows.Forms.Button()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpDanga)
        Me.tabMain.Controls.Add(Me.tpYsAdd)
        Me.tabMain.Controls.Add(Me.tpInjuk)
        Me.tabMain.Controls.Add(Me.tpLymd)
        Me.tabMain.Controls.Add(Me.tpJagyuk)
        Me.tabMain.Controls.Add(Me.tpLog)
        Me.tabMain.Controls.Add(Me.tpPiinfo)
        Me.tabMain.Controls.Add(Me.tpBlood)
        Me.tabMain.Controls.Add(Me.tpYsTemp)
        Me.tabMain.Controls.Add(Me.tpLab)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        Me.tabMain.TabIndex = 0
        '
        'tpDanga
        '
        Me.tpDanga.Controls.Add(Me.User단가변환1)
        Me.tpDanga.Controls.Add(Me.pnlDanga)
        Me.tpDanga.Name = "tpDanga"
        Me.tpDanga.Text = "단가변환"
        '
        'User단가변환1
        '
        Me.User단가변환1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User단가변환1.Name = "User단가변환1"
        '
        'tpYsAdd
        '
        Me.tpYsAdd.Controls.Add(Me.User약수가추가1)
        Me.tpYsAdd.Controls.Add(Me.pnlYsAdd)
        Me.tpYsAdd.Name = "tpYsAdd"
        Me.tpYsAdd.Text = "약수가추가"
        '
        'User약수가추가1
        '
        Me.User약수가추가1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User약수가추가1.Name = "User약수가추가1"
        '
        'tpInjuk
        '
        Me.tpInjuk.Controls.Add(Me.User인적사항1)
        Me.tpInjuk.Controls.Add(Me.pnlInjuk)
        Me.tpInjuk.Name = "tpInjuk"
        Me.tpInjuk.Text = "인적사항"
        '
        'User인적사항1
        '
        Me.User인적사항1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User인적사항1.Name = "User인적사항1"
        '
        'tpLymd
        '
        Me.tpLymd.Controls.Add(Me.User최종내원일변환1)
        Me.tpLymd.Name = "tpLymd"
        Me.tpLymd.Text = "최종내원일변환"
        '
        'User최종내원일변환1
        '
        Me.User최종내원일변환1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User최종내원일변환1.Name = "User최종내원일변환1"
        '
        'tpJagyuk
        '
        Me.tpJagyuk.Controls.Add(Me.User일괄자격확인1)
        Me.tpJagyuk.Name = "tpJagyuk"
        Me.tpJagyuk.Text = "일괄자격확인"
        '
        'User일괄자격확인1
        '
        Me.User일괄자격확인1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User일괄자격확인1.Name = "User일괄자격확인1"
        '
        'tpLog
        '
        Me.tpLog.Controls.Add(Me.UserLog1)
        Me.tpLog.Name = "tpLog"
        Me.tpLog.Text = "로그조회"
        '
        'UserLog1
        '
        Me.UserLog1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserLog1.Name = "UserLog1"
        '
        'tpPiinfo
        '
        Me.tpPiinfo.Controls.Add(Me.UserPiinfo1)
        Me.tpPiinfo.Name = "tpPiinfo"
        Me.tpPiinfo.Text = "개인정보동의"
        '
        'UserPiinfo1
        '
        Me.UserPiinfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserPiinfo1.Name = "UserPiinfo1"
        '
        'tpBlood
        '
        Me.tpBlood.Controls.Add(Me.User채혈정리1)
        Me.tpBlood.Name = "tpBlood"
        Me.tpBlood.Text = "채혈정리"
        '
        'User채혈정리1
        '
        Me.User채혈정리1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User채혈정리1.Name = "User채혈정리1"
        '
        'tpYsTemp
        '
        Me.tpYsTemp.Controls.Add(Me.User약수가임시수정1)
        Me.tpYsTemp.Name = "tpYsTemp"
        Me.tpYsTemp.Text = "약수가임시수정"
        '
        'User약수가임시수정1
        '
        Me.User약수가임시수정1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.User약수가임시수정1.Name = "User약수가임시수정1"
        '
        'tpLab
        '
        Me.tpLab.Controls.Add(Me.lblLab)
        Me.tpLab.Controls.Add(Me.dtpLabFrom)
        Me.tpLab.Controls.Add(Me.dtpLabTo)
        Me.tpLab.Controls.Add(Me.chkLabComplete)
        Me.tpLab.Controls.Add(Me.barLab)
        Me.tpLab.Controls.Add(Me.btnLab)
        Me.tpLab.Name = "tpLab"
        Me.tpLab.Text = "검사변환"
        '
        'pnlDanga
        '
        Me.pnlDanga.Controls.Add(Me.barDanga)
        Me.pnlDanga.Controls.Add(Me.btnDanga)
        Me.pnlDanga.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDanga.Name = "pnlDanga"
        Me.pnlDanga.Size = New System.Drawing.Size(1000, 36)
        '
        'barDanga
        '
        Me.barDanga.Location = New System.Drawing.Point(8, 6)
        Me.barDanga.Name = "barDanga"
        Me.barDanga.Size = New System.Drawing.Size(400, 25)
        Me.barDanga.TextVisible = True
        '
        'btnDanga
        '
        Me.btnDanga.Location = New System.Drawing.Point(416, 5)
        Me.btnDanga.Name = "btnDanga"
        Me.btnDanga.Size = New System.Drawing.Size(90, 25)
        Me.btnDanga.Text = "단가변환"
        '
        'pnlYsAdd
        '
        Me.pnlYsAdd.Controls.Add(Me.barYsAdd)
        Me.pnlYsAdd.Controls.Add(Me.btnYsAdd)
        Me.pnlYsAdd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlYsAdd.Name = "pnlYsAdd"
        Me.pnlYsAdd.Size = New System.Drawing.Size(1000, 36)
        '
        'barYsAdd
        '
        Me.barYsAdd.Location = New System.Drawing.Point(8, 6)
        Me.barYsAdd.Name = "barYsAdd"
        Me.barYsAdd.Size = New System.Drawing.Size(400, 25)
        Me.barYsAdd.TextVisible = True
        '
        'btnYsAdd
        '
        Me.btnYsAdd.Location = New System.Drawing.Point(416, 5)
        Me.btnYsAdd.Name = "btnYsAdd"
        Me.btnYsAdd.Size = New System.Drawing.Size(90, 25)
        Me.btnYsAdd.Text = "약수가추가"
        '
        'pnlInjuk
        '
        Me.pnlInjuk.Controls.Add(Me.btnInjukSearch)
        Me.pnlInjuk.Controls.Add(Me.btnInjukDelete)
        Me.pnlInjuk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInjuk.Name = "pnlInjuk"
        Me.pnlInjuk.Size = New System.Drawing.Size(1000, 36)
        '
        'btnInjukSearch
        '
        Me.btnInjukSearch.Location = New System.Drawing.Point(8, 5)
        Me.btnInjukSearch.Name = "btnInjukSearch"
        Me.btnInjukSearch.Size = New System.Drawing.Size(75, 25)
        Me.btnInjukSearch.Text = "조회"
        '
        'btnInjukDelete
        '
        Me.btnInjukDelete.Location = New System.Drawing.Point(89, 5)
        Me.btnInjukDelete.Name = "btnInjukDelete"
        Me.btnInjukDelete.Size = New System.Drawing.Size(75, 25)
        Me.btnInjukDelete.Text = "삭제"
        '
        'lblLab
        '
        Me.lblLab.AutoSize = True
        Me.lblLab.Location = New System.Drawing.Point(8, 14)
        Me.lblLab.Name = "lblLab"
        Me.lblLab.Size = New System.Drawing.Size(70, 12)
        Me.lblLab.Text = "처방기간"
        '
        'dtpLabFrom
        '
        Me.dtpLabFrom.Location = New System.Drawing.Point(84, 10)
        Me.dtpLabFrom.Name = "dtpLabFrom"
        Me.dtpLabFrom.Size = New System.Drawing.Size(100, 21)
        Me.dtpLabFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'dtpLabTo
        '
        Me.dtpLabTo.Location = New System.Drawing.Point(190, 10)
        Me.dtpLabTo.Name = "dtpLabTo"
        Me.dtpLabTo.Size = New System.Drawing.Size(100, 21)
        Me.dtpLabTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'chkLabComplete
        '
        Me.chkLabComplete.Location = New System.Drawing.Point(300, 10)
        Me.chkLabComplete.Name = "chkLabComplete"
        Me.chkLabComplete.Size = New System.Drawing.Size(60, 21)
        Me.chkLabComplete.Text = "완료"
        '
        'barLab
        '
        Me.barLab.Location = New System.Drawing.Point(8, 44)
        Me.barLab.Name = "barLab"
        Me.barLab.Size = New System.Drawing.Size(560, 25)
        Me.barLab.TextVisible = True
        '
        'btnLab
        '
        Me.btnLab.Location = New System.Drawing.Point(370, 8)
        Me.btnLab.Name = "btnLab"
        Me.btnLab.Size = New System.Drawing.Size(75, 25)
        Me.btnLab.Text = "변환"
        '
        'ellaRioMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "ellaRioMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ellaRio"
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpDanga As System.Windows.Forms.TabPage
    Friend WithEvents User단가변환1 As User단가변환
    Friend WithEvents tpYsAdd As System.Windows.Forms.TabPage
    Friend WithEvents User약수가추가1 As User약수가추가
    Friend WithEvents tpInjuk As System.Windows.Forms.TabPage
    Friend WithEvents User인적사항1 As User인적사항
    Friend WithEvents tpLymd As System.Windows.Forms.TabPage
    Friend WithEvents User최종내원일변환1 As User최종내원일변환
    Friend WithEvents tpJagyuk As System.Windows.Forms.TabPage
    Friend WithEvents User일괄자격확인1 As User일괄자격확인
    Friend WithEvents tpLog As System.Windows.Forms.TabPage
    Friend WithEvents UserLog1 As userLog
    Friend WithEvents tpPiinfo As System.Windows.Forms.TabPage
    Friend WithEvents UserPiinfo1 As userPiinfo
    Friend WithEvents tpBlood As System.Windows.Forms.TabPage
    Friend WithEvents User채혈정리1 As user채혈정리
    Friend WithEvents tpYsTemp As System.Windows.Forms.TabPage
    Friend WithEvents User약수가임시수정1 As user약수가임시수정
    Friend WithEvents tpLab As System.Windows.Forms.TabPage
    Friend WithEvents pnlDanga As System.Windows.Forms.Panel
    Friend WithEvents btnDanga As System.Windows.Forms.Button
    Friend WithEvents barDanga As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents pnlYsAdd As System.Windows.Forms.Panel
    Friend WithEvents btnYsAdd As System.Windows.Forms.Button
    Friend WithEvents barYsAdd As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents pnlInjuk As System.Windows.Forms.Panel
    Friend WithEvents btnInjukSearch As System.Windows.Forms.Button
    Friend WithEvents btnInjukDelete As System.Windows.Forms.Button
    Friend WithEvents lblLab As System.Windows.Forms.Label
    Friend WithEvents dtpLabFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLabTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkLabComplete As System.Windows.Forms.CheckBox
    Friend WithEvents barLab As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents btnLab As System.Windows.Forms.Button
End Class
