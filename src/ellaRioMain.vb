Imports DevComponents.DotNetBar.Controls
Imports cspModCommon

''' <summary>
''' The main window: one page per screen, and the host's part where a screen leaves it (run
''' buttons and progress bars, 인적사항's search and delete, the lab-order conversion).
''' </summary>
Public Class ellaRioMain

    ''' <summary>
    ''' Turns n of total into a percent for the bar's 0 to 100 Value. For example, n = 30 of total =
    ''' 120 gives 25. A total of 0 is taken as 1 so the division never fails. DoEvents lets the bar
    ''' repaint while the caller's loop keeps the UI thread busy.
    ''' </summary>
    Private Sub ShowProgress(bar As ProgressBarX, n As Integer, total As Integer)
        bar.Value = CInt(n / Math.Max(total, 1) * 100)
        bar.Text = $"{n} / {total}"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the price conversion. Its progress reaches barDanga through the ProgressBar event
    ''' handled below.
    ''' </summary>
    Private Sub btnDanga_Click(sender As Object, e As EventArgs) Handles btnDanga.Click
        User단가변환1.DangaConv()
    End Sub

    Private Sub User단가변환1_ProgressBar(position As Integer, allcnt As Integer) Handles User단가변환1.ProgressBar
        ShowProgress(barDanga, position, allcnt)
    End Sub

    ''' <summary>
    ''' When the screen raises TextBoxEditKeyPressed, focus moves to its run button.
    ''' </summary>
    Private Sub User단가변환1_TextBoxEditKeyPressed() Handles User단가변환1.TextBoxEditKeyPressed
        btnDanga.Focus()
    End Sub

    Private Sub btnYsAdd_Click(sender As Object, e As EventArgs) Handles btnYsAdd.Click
        User약수가추가1.ysAdd()
    End Sub

    Private Sub User약수가추가1_ProgressBar(position As Integer, allcnt As Integer) Handles User약수가추가1.ProgressBar
        ShowProgress(barYsAdd, position, allcnt)
    End Sub

    Private Sub User약수가추가1_TextBoxEditKeyPressed() Handles User약수가추가1.TextBoxEditKeyPressed
        btnYsAdd.Focus()
    End Sub

    Private Sub btnInjukSearch_Click(sender As Object, e As EventArgs) Handles btnInjukSearch.Click
        User인적사항1.ListLoad()
    End Sub

    Private Sub btnInjukDelete_Click(sender As Object, e As EventArgs) Handles btnInjukDelete.Click
        User인적사항1.Delete()
    End Sub

    ''' <summary>
    ''' LabConv gets the date range, the bar it updates and the completion flag. The done message
    ''' shows only when it returns True.
    ''' </summary>
    Private Sub btnLab_Click(sender As Object, e As EventArgs) Handles btnLab.Click
        If New clsLabConv().LabConv(dtpLabFrom.Value, dtpLabTo.Value, barLab, chkLabComplete.Checked) Then
            Msg("검사변환이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
        End If
    End Sub
End Class
