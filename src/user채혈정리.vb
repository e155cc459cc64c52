Imports ConvenientLib
Imports cspModCommon



Public Class user채혈정리
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' Disabled so the cleanup cannot be started again while it is still running.
        btnStart.Enabled = False

        Try
            Using navBar As csBar = New csBar("채혈데이터 정리")
                navBar.Show(Me.ParentForm)

                Dim blwaits As List(Of BlwaitModel) = BlwaitRepository.GetAll

                Dim maxSize As Integer = blwaits.Count
                Dim nowCnt As Integer = 0
                ' Records are processed oldest PresYmd first, so the progress text advances by
                ' date, and maxSize is counted once before the loop.
                For Each vRec In blwaits.OrderBy(Function(x) x.PresYmd)
                    nowCnt += 1
                    navBar.Progress(nowCnt, maxSize, $"{getDate(vRec.PresYmd, DateTime.MinValue):yyyy-MM-dd} 확인/정리 중..", True)

                    ' When no La record matches PresYmd, Key and Barno, the entry is deleted from
                    ' both the Blwait and Eqwait stores.
                    If Not LaRepository.Exists(vRec.PresYmd, vRec.Key, vRec.Barno) Then
                        BlwaitRepository.Delete(vRec.Key, vRec.Barno)
                        EqwaitRepository.Delete(vRec.Key, vRec.Barno)
                    End If
                Next
            End Using
        Finally
            ' Placed in Finally so the button is re-enabled even if a repository call throws.
            btnStart.Enabled = True
        End Try
    End Sub
End Class
