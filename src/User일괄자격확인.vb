' Builds a patient list and writes eligibility results for the ticked rows into bh. ListLoad joins
' wj patients with their bh rows of type 04 or 05 and fills the grid; each row's Tag keeps the
' (WjModel, BhModel) pair. btnSave_Click reads those pairs back through GetModelList, starts the
' proxy, looks up each patient's msg2 row and upserts it with BhUpdate, then reloads the list.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComPublic.modComPublic
Imports cspModComRecord.modComRecord
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.DateAndTime
Imports cspModComSpread.modComSpread
Imports cspModComSpread

Public Class User일괄자격확인
    Private ReadOnly Property Sv As SheetView
        Get
            Return FpSpread1.Sheets(0)
        End Get
    End Property
    Public Sub New()
        InitializeComponent()

        dtiYmd.Value = System.DateTime.Now
        ' The date picker is visible only while optSelectYmd is checked, which is also the
        ' condition btnSave_Click uses to prefer this date over each row's own bh_chymd.
        dtiYmd.DataBindings.Add(New System.Windows.Forms.Binding("Visible", optSelectYmd, "Checked"))
    End Sub
    Public Sub ListLoad()
        Sv.RowCount = 0

        Dim WjList = WjData.GetList(Nothing, "wj_auto, wj_chart, wj_suname, wj_jinchal, wj_sex, wj_birthday, wj_etc3, wj_etc6", Nothing, False)
        If WjList.Count = 0 Then Exit Sub

        ' If no bh row of type 04 or 05 exists, the grid stays empty even though patients were
        ' found.
        Dim BhList = BhData.GetList(Nothing, "bh_chart, bh_chymd, bh_yuhyung", "AND bh_yuhyung IN ('04', '05')")
        If BhList.Count = 0 Then Exit Sub

        ' Groups bh rows by chart so that each patient's lookup below is a single dictionary
        ' access.
        Dim BhDic As New Dictionary(Of String, List(Of BhModel))
        For Each itm In BhList
            Dim xItm As List(Of BhModel) = Nothing
            If BhDic.TryGetValue(itm.chart, xItm) = True Then
                xItm.Add(itm)
                BhDic(itm.chart) = xItm
            Else
                xItm = New List(Of BhModel)
                xItm.Add(itm)
                BhDic.Add(itm.chart, xItm)
            End If
        Next

        Dim ds = Now.ToString("yyyyMMdd")
        ' Starts at -1 so the first matched patient lands in row 0; patients without bh rows are
        ' skipped, so grid rows and WjList positions do not line up.
        Dim rcnt As Integer = -1

        ' Sized to the upper bound here and trimmed to the rows actually filled at the end.
        Sv.RowCount = WjList.Count

        For Each itm In WjList
            ' Val keeps only the leading numeric part of the first three characters of
            ' AgeCalculate's result.
            Dim age = Val(Strings.Left(AgeCalculate(ds, itm.birthday), 3))

            If BhDic.ContainsKey(itm.chart) = True Then
                Dim ListBh = BhDic(itm.chart)
                ' Picks the row with the greatest chymd string; for fixed-width yyyyMMdd values
                ' this is the most recent date.
                Dim BhRec = ListBh.OrderByDescending(Function(x) x.chymd).ElementAtOrDefault(0)

                rcnt += 1
                ' Column 0's Tag carries the pair that GetModelList returns for ticked rows.
                Sv.Cells(rcnt, 0).Tag = Tuple.Create(itm, BhRec)

                Sv.Cells(rcnt, Sv.Columns("차트번호").Index).Value = itm.chart
                Sv.Cells(rcnt, Sv.Columns("수진자명").Index).Value = itm.suname
                Sv.Cells(rcnt, Sv.Columns("성").Index).Value = itm.sex
                Sv.Cells(rcnt, Sv.Columns("나이").Index).Value = age
                Sv.Cells(rcnt, Sv.Columns("유형").Index).Value = BhRec.yuhyung
                Sv.Cells(rcnt, Sv.Columns("보험적용일자").Index).Value = getDate(BhRec.chymd, Date.MinValue).ToString("yyyy-MM-dd")
            End If
        Next

        Sv.RowCount = Sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        ListLoad()
    End Sub

    ''' <summary>
    ''' Starts the proxy, then writes each ticked patient's stored answer (msg2) into bh. The
    ''' patient's resident number is wj_etc3 and the mother's wj_etc6; the answers are looked up
    ''' for branch 1. A patient without an answer is left as it was.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim rList = GetModelList()
        ' Rows are collected before the proxy check, so nothing is written when the proxy
        ' executable is missing.
        If ClientProxyStart() = False Then Exit Sub

        BarShow(True)
        For i As Integer = 0 To rList.Count - 1
            Dim wj = rList(i).Item1, bh = rList(i).Item2
            ' Progress after finishing row i; with 4 rows, the first row gives (0+1)/4*100 = 25.
            bar.Value = CInt((i + 1) / rList.Count * 100)
            bar.Text = $"{wj.suname}({wj.chart})"
            Application.DoEvents()

            Dim ymd = If(optSelectYmd.Checked, dtiYmd.Value.ToString("yyyyMMdd"), bh.chymd)
            Dim msg2 = GetModel_NMessage2("1", ymd, wj.jinchal, wj.etc3, BabyCheck(wj.etc3), wj.etc6)
            ' A patient with no msg2 match is skipped, and no bh row is written for them.
            If msg2 IsNot Nothing Then BhUpdate(wj, msg2, ymd, "", 0)
        Next
        BarShow(False)

        ' The reload lets newly written bh rows become each patient's latest row.
        ListLoad()
    End Sub

    Private Function GetModelList() As List(Of Tuple(Of WjModel, BhModel))
        Dim rList As New List(Of Tuple(Of WjModel, BhModel))
        For i As Integer = 0 To Sv.RowCount - 1
            ' Only rows whose "C" check cell is True are returned, in grid order.
            If Sv.Cells(i, Sv.Columns("C").Index).Value = True Then
                rList.Add(Sv.Cells(i, 0).Tag)
            End If
        Next
        Return rList
    End Function

    Private Function BabyCheck(Jumin As String) As String
        ' The 7th character decides the branch; only 3, 4, 7 or 8 can produce "1".
        Dim gubn = Trim(Mid(Jumin, 7, 1))
        If gubn <> "3" AndAlso gubn <> "4" AndAlso gubn <> "7" AndAlso gubn <> "8" Then
            Return "0"
        Else
            ' For example, "1234563000000" has "3" in position 7 and "00000" in positions 8–12, so
            ' it returns "1".
            Return If(Mid(Jumin, 8, 5) = "00000", "1", "0")
        End If
    End Function

    Private Sub FpSpread1_CellClick(sender As Object, e As CellClickEventArgs) Handles FpSpread1.CellClick
        If e.ColumnHeader = True Then
            Select Case e.Button
                Case MouseButtons.Left
                    CheckAll_SpreadHeader(sender, e)
                Case MouseButtons.Right
                    SprSearchShow(FpSpread1, FpSpread1.ActiveSheetIndex, e.Column, 0)
            End Select
        End If
    End Sub

    Private Function SqlText(value As String) As String
        ' Backslashes are doubled first, then single quotes. For example, O'N\x becomes O''N\\x.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Function GetModel_NMessage2(saup As String, ymd As String, jinchal As String, jumin As String, baby As String, motherJumin As String) As NMessage2Model
        Dim addsql As String
        addsql = String.Format(vbCrLf _
& "AND msg2_ymd = '{0}' " & vbCrLf _
& "AND msg2_jumin = {1} " & vbCrLf _
& "AND msg2_saup = '{2}' " & vbCrLf _
& "AND msg2_jinchal = '{3}' ", SqlText(ymd), Encryptsql(jumin), SqlText(saup), SqlText(jinchal))

        ' The mother's number is added as a filter only when BabyCheck flagged the patient with
        ' "1".
        If Trim(baby) = "1" Then addsql &= String.Format(vbCrLf & "AND msg2_motherjumin = '{0}' ", SqlText(motherJumin))

        Return NMessage2Data.GetModel("*", addsql)
    End Function

    Private Function ClientProxyStart() As Boolean
        ' Any running ClientProxy process is closed first, so each save starts a fresh instance
        ' with the argument "0".
        ProcessClose("ClientProxy")

        Dim v = $"{My.Computer.FileSystem.SpecialDirectories.ProgramFiles}\SoftForum\ClientProxy\ClientProxy.exe"
        If System.IO.File.Exists(v) Then
            Process.Start(v, "0")
            Return True
        End If

        Msg("의료급여자격관련설치 프로그램을 먼저 실행하세요!", MessageBoxButtons.OK, 1, "")
        Return False
    End Function
    ''' <summary>
    ''' kwange and bhAuto come in as "" and 0 from btnSave_Click.
    ''' </summary>
    Private Sub BhUpdate(wj As WjModel, msg2 As NMessage2Model, ymd As String, kwange As String, bhAuto As Long)
        Dim strsql As String
        ' When the key already exists, only the six columns listed after ON DUPLICATE KEY UPDATE
        ' change; yuhyung, chymd and enctype keep their stored values.
        strsql = $"
INSERT bh SET
  bh_auto = {bhAuto} 
, bh_wjauto = {wj.auto}
, bh_chart = '{SqlText(wj.chart)}'
, bh_chymd = '{SqlText(ymd)}'
, bh_yuhyung = '{SqlText(msg2.yuhyung)}'
, bh_saupkiho = '{SqlText(msg2.saupkiho)}'
, bh_kwange = '{SqlText(kwange)}'
, bh_piboname = '{SqlText(msg2.piboname)}'
, bh_pibojumin = '{SqlText(msg2.motherjumin)}'
, bh_jungno = '{SqlText(msg2.sisulkiho)}'
, bh_jongbl = '{SqlText(msg2.jongbl)}'
, bh_upchemyung = '' 
, bh_sungkiho = '' 
, bh_sagoymd = '' 
, bh_okymd = '' 
, bh_username = '' 
, bh_acceptno = '' 
, bh_vouchno = '' 
, bh_etc1 = '' 
, bh_etc2 = '' 
, bh_etc3 = '' 
, bh_etc4 = '' 
, bh_etc5 = '' 
, bh_enctype = '{SqlText(msg2.enctype)}' 
ON DUPLICATE KEY UPDATE 
  bh_saupkiho = VALUES(bh_saupkiho)
, bh_kwange = VALUES(bh_kwange)
, bh_piboname = VALUES(bh_piboname)
, bh_pibojumin = VALUES(bh_pibojumin)
, bh_jungno = VALUES(bh_jungno)
, bh_jongbl = VALUES(bh_jongbl) "

        My_EXECUTE(myCon, strsql, WSREC.DBDir)
    End Sub

    Private Sub BarShow(visible As Boolean)
        ' Resets the value and text on both show and hide, so each run starts its progress from
        ' zero.
        bar.Value = 0
        bar.Text = Nothing
        bar.Visible = visible
        Application.DoEvents()
    End Sub
End Class
