Namespace Global.cspModCommon

    ''' <summary>
    ''' A small progress window: a caption, a bar and a line of text, shown while a job runs.
    ''' </summary>
    Public Class csBar
        Implements IDisposable

        Private ReadOnly frm As New Form
        Private ReadOnly bar As New ProgressBar With {.Dock = DockStyle.Top}
        Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New(title As String)
            frm.Text = title
            frm.ClientSize = New Size(360, 60)
            frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Controls.Add(lbl)
            frm.Controls.Add(bar)
        End Sub

        Public Sub Show(Optional owner As IWin32Window = Nothing)
            frm.Show(owner)
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Shows n of max with text; refresh lets the window repaint before the caller goes on.
        ''' </summary>
        Public Sub Progress(n As Integer, max As Integer, text As String, Optional refresh As Boolean = False)
            bar.Maximum = Math.Max(max, 1)
            bar.Value = Math.Min(Math.Max(n, 0), bar.Maximum)
            lbl.Text = $"{text} ({n}/{max})"
            If refresh Then Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            frm.Dispose()
        End Sub
    End Class
End Namespace
