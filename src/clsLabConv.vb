Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports GrapeCity.Documents.Excel
Imports FarPoint.Win
Imports GrapeCity.Win.MultiRow
Imports Microsoft.Win32

Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports pelnodexModComRecord.LabRecord
Imports pelnodexModComRecord.LamstRecords
Imports pelnodexModComRecord.GamjinRecord
Imports pelnodexModComRecord.jinRecord
Imports pelnodexModComRecord.ChartRecord
Imports pelnodexModComRecord.JinsulRecord
Imports pelnodexModComRecord.IpwonRecord
Imports pelnodexModComRecord.KgsRecord
Imports pelnodexModComRecord.GumsinRecord
Imports pelnodexModComRecord.GongkRecord


''' <summary>
''' This copies monthly lab-test orders from ch tables into la tables, using the kgs test master for
''' units, sample types and normal ranges.
''' </summary>
Public Class clsLabConv

    Public Function LabConv(sDt As Date, eDt As Date, Bar As ProgressBarX, gdComplete As Boolean) As Boolean
        Dim ym As Date = eDt
        ' Both dates are formatted as fixed-width yyyyMMdd, so string comparison follows date
        ' order and the time of day is ignored.
        If Format(sDt, "yyyyMMdd") > Format(eDt, "yyyyMMdd") Then
            Msg("시작일자가 종료일자보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' This walks months from eDt's month back to sDt's month, both included, newest first. A
        ' range touching three calendar months converts three ch tables.
        Do
            Dim chTbl As String = "ch" + Format(ym, "yyyyMM")
            Dim laTbl As String = "la" + Format(ym, "yyyyMM")
            ' Months without a ch table are skipped and get no la table.
            If TableExists(WSREC.DBDir, chTbl) = True Then
                Call TableCreate(myCon, "support", WSREC.DBDir, chTbl)
                Call TableCreate(myCon, "support", WSREC.DBDir, laTbl)
                Call LabInterfaceConv(chTbl, laTbl, Bar, gdComplete)
            End If

            ym = ym.AddMonths(-1)

            ' Only months are compared, so sDt's day never cuts off its own month.
            If Format(ym, "yyyyMM") < Format(sDt, "yyyyMM") Then Exit Do
        Loop

        ' False is returned only for a reversed range. Months with no matching rows still count as
        ' success.
        Return True


    End Function

    ''' <summary>
    ''' This is one row of a monthly ch table, and chReadFromDR fills only part of it.
    ''' </summary>
    Public Structure chRecord
        Public Auto As Double 'ch_auto

        Public Etc3 As String 'ch_etc3	varchar(255)	NULL 	 
        Public Etc2 As String 'ch_etc2	varchar(255)	NULL 	 
        Public Etc1 As String 'ch_etc1	varchar(255)	NULL 	 
        Public opCert As String 'ch_opcert	varchar(1)	NULL 	 
        Public acCert As String 'ch_accert	varchar(1)	NULL 	 
        Public opSign As String 'ch_opsign	blob	NULL 	 
        Public acSign As String 'ch_acsign	blob	NULL 	 
        Public opUser As String 'ch_opuser	varchar(20)	NULL 	 
        Public acUser As String 'ch_acuser	varchar(20)	NULL 	 
        Public opDate As String 'ch_opdate	varchar(10)	NULL 	 
        Public acDate As String 'ch_acdate	varchar(10)	NULL 	 
        Public inDate As String 'ch_indate	varchar(10)	NULL 	 
        Public ProgressRtf As String 'ch_progressrtf	text	NULL 	 
        Public Progress As String 'ch_progress	varchar(1)	NULL 	   계산서 진행사항 <== 1.접수 2.출력 3.인계 4.수납 5.종료
        Public oSutak As String 'ch_osutak	varchar(255)	NULL 	   처방 수탁검사 체크필드
        Public Etc4 As String 'ch_etc4	varchar(255)	NULL 	 
        Public oYongbup As String 'ch_oyongbup	varchar(2)	NULL 	   처방 용법 (상태 1 2)
        Public Etc5 As String 'ch_etc5	varchar(255)	NULL 	 
        Public Etc7 As String 'ch_etc7	varchar(255)	NULL 	 
        Public Outage As Double 'ch_outage	int(11)	NULL 	 
        Public hCode As String 'ch_hcode	varchar(4)	NULL 	 
        Public addOrder As String 'ch_addorder	varchar(1)	NULL 	   추가오더 (
        Public Etc15 As String 'ch_etc15	varchar(255)	NULL 	 
        Public Etc14 As String 'ch_etc14	varchar(255)	NULL 	 
        Public Etc13 As String 'ch_etc13	varchar(255)	NULL 	 
        Public Etc12 As String 'ch_etc12	varchar(255)	NULL 	 
        Public Etc11 As String 'ch_etc11	varchar(255)	NULL 	 
        Public durSend As String 'ch_dursend	varchar(1)	NULL 	 
        Public psyMedi As String 'ch_psymedi	varchar(1)	NULL 	 
        Public durNumber As String 'ch_durnumber	varchar(8)	NULL 	 
        Public orderNumber As String 'ch_ordernumber	varchar(9)	NULL 	 
        Public Etc10 As String 'ch_etc10	varchar(255)	NULL 	 
        Public Etc9 As String 'ch_etc9	varchar(255)	NULL 	 
        Public Etc8 As String 'ch_etc8	varchar(255)	NULL 	 
        Public Etc6 As String 'ch_etc6	varchar(255)	NULL 	 
        Public Joje As String 'ch_joje	longtext	NULL 	   처방 조제(경로 1 2)
        Public oChongto As Integer 'ch_ochongto	int(11)	NULL 	   처방 총투여량
        Public oIlto As Double 'ch_oilto	int(11)	NULL 	   처방 일투여량
        Public ysCode As String 'ch_yscode	varchar(20)	NULL 	 
        Public Dup As Integer 'ch_dup	int(11)	NULL 	 
        Public Dup1 As Integer 'ch_dup1	int(11)	NULL 	 
        Public JupYmd As String 'ch_jupymd	varchar(10)	NULL 	 
        Public SebuGubun As String 'ch_sebugubun	varchar(2)	NULL 	   세부구분
        Public Gubun As String 'ch_gubun	varchar(2)	NULL 	   구분
        Public Ymd As String 'ch_ymd	varchar(10)	NULL 	   날짜
        Public Jinchal As String 'ch_jinchal	varchar(1)	NULL 	   진찰구분 1.외래 2.입원 3.건진
        Public Yuhyung As String 'ch_yuhyung	varchar(2)	NULL 	   유형 1.일반 2.항암 3.근로 4.영유아
        Public Chart As String 'ch_chart	varchar(10)	NULL 	   차트번호
        Public Weibgu As String 'ch_weibgu	varchar(2)	NULL 	   외래구분
        Public Saup As String 'ch_saup	varchar(4)	NULL 	   사업장
        Public jyAuto As Double 'ch_jyauto	int(11)	NULL 	 
        Public jrAuto As Double 'ch_jrauto	int(11)	NULL 	 
        Public gdAuto As Double 'ch_gdauto	int(11)	NULL 	 
        Public Chk As String 'ch_chk	varchar(1)	NULL 	 
        Public oHaesu As Integer 'ch_ohaesu	int(11)	NULL 	   처방 투약횟수
        Public Myung As String 'ch_myung	varchar(40)	NULL 	   처방 약품명
        Public Chongto As String 'ch_chongto	varchar(5)	NULL 	   처방량+단위
        Public orderChongto As Long 'ch_orderchongto	int(11)	NULL 	   총용량
        Public orderDay As String 'ch_orderday	int(11)	NULL 	   예약일
        Public DC As String 'ch_dc	varchar(1)	NULL 	   DC
        Public Username As String 'ch_username	varchar(20)	NULL 	   담당자
        Public Chamgo As String 'ch_chamgo	tinyblob	NULL 	   참고사항
        Public Yongbup As String 'ch_yongbup	char(1)	NULL 	   
        Public SaveChk As String 'ch_savechk	char(1)	NULL 	   저장체크
        Public mCodeGubun As String 'ch_mcodegubun	char(1)	NULL 	   종속코드 구분1.주처방 2.연결(종속) 처방
        Public Values As String 'ch_values	char(45)	NULL 	   처방값
        Public Jungsang As String 'ch_jungsang	varchar(1)	NULL 	   정상결과값

        Public sutakChk As String 'ch_sutakchk	char(1)	NULL 	   수탁검사
        Public subMyung As String 'ch_submyung	varchar(45)	NULL 	   검사명
        Public subCode As String 'ch_subcode	varchar(20)	NULL 	 
        Public Gumymd As String 'ch_gumymd	char(14)	NULL 	   검사일자
        Public Haesu As String 'ch_haesu	char(1)	NULL 	   검사횟수
        Public Ilto As String 'ch_ilto	char(1)	NULL 	   검사일투여량

    End Structure


    ''' <summary>
    ''' This mirrors the la columns. The seven range fields after Etc10 have no column of their own:
    ''' the six limits only feed normalRange, which is stored in la_etc5.
    ''' </summary>
    Private Structure LaRecord
        Public Auto As Double 'la_auto	int(11)	NULL 	 
        Public gdAuto As Double 'la_gdauto	int(11)	NULL 	 
        Public chAuto As Double 'la_chauto	int(11)	NULL 	 
        Public jyAuto As Double 'la_jyauto	int(11)	NULL 	 
        Public Key As String 'la_key	varchar(60)	NULL 	 
        Public Dup As Integer 'la_dup	int(11)	NULL 	 
        Public Barno As String 'la_barno	varchar(5)	NULL 	   바코드번호
        Public ysCode As String 'la_yscode	varchar(20)	NULL 	 
        Public subCode As String 'la_subcode	varchar(20)	NULL 	 
        Public subMyung As String 'la_submyung	varchar(45)	NULL 	   검사명
        Public Chk As String 'la_chk	varchar(1)	NULL 	   수탁체크 N:비수탁 Y:수탁
        Public Beginymd As String 'la_beginymd	varchar(14)	NULL 	   처방일자
        Public Finishymd As String 'la_finishymd	varchar(14)	NULL 	 
        Public Values As String 'la_values	char(45)	NULL 	   처방값
        Public Jungsang As String 'la_jungsang	varchar(1)	NULL 	   정상결과값
        Public Chamgo As String 'la_chamgo	varchar(40)	NULL 	 
        Public abNormal As String 'la_abnormal	char(1)	NULL 	   
        Public Danwi As String 'la_danwi	varchar(20)	NULL 	   단위
        Public Equipno As Integer 'la_equipno	int(11)	NULL 	 
        Public EquipComputer As String 'la_equipcomputer	varchar(15)	NULL 	 
        Public EquipLink As Integer 'la_equiplink	int(11)	NULL 	 
        Public midCode As String 'la_midcode	varchar(3)	NULL 	   결과중분류
        Public SampleType As String 'la_sampletype	varchar(10)	NULL 	   검체타입
        Public Labs As String 'la_labs	varchar(1)	NULL 	 
        Public LinkNO As String 'la_linkno	tinytext	NULL 	 
        Public BarType As String 'la_bartype	varchar(10)	NULL 	   바코드
        Public Username As String 'la_username	varchar(15)	NULL 	   담당자
        Public Etc1 As String 'la_etc1	varchar(30)	NULL 	   
        Public Etc2 As String 'la_etc2	varchar(10)	NULL 	   
        Public Etc3 As String 'la_etc3	varchar(32)	NULL 	   
        Public Etc4 As String 'la_etc4	varchar(32)	NULL 	   
        Public Etc5 As String 'la_etc5	varchar(15)	NULL 	   변환코드
        Public DC As String 'la_dc	varchar(1)	NULL 	 
        Public inDate As String 'la_indate	varchar(10)	NULL 	 
        Public acDate As String 'la_acdate	varchar(10)	NULL 	 
        Public opDate As String 'la_opdate	varchar(10)	NULL 	 
        Public acUser As String 'la_acuser	varchar(10)	NULL 	 
        Public opUser As String 'la_opuser	varchar(10)	NULL 	 
        Public acSign As String 'la_acsign	blob	NULL 	 
        Public opSign As String 'la_opsign	blob	NULL 	 
        Public acCert As String 'la_accert	varchar(1)	NULL 	 
        Public opCert As String 'la_opcert	varchar(1)	NULL 	 
        Public Etc6 As String 'la_etc6	varchar(32)	NULL 	   
        Public Etc7 As String 'la_etc7	varchar(32)	NULL 	   
        Public Etc8 As String 'la_etc8	varchar(32)	NULL 	   
        Public Etc9 As String 'la_etc9	varchar(32)	NULL 	   
        Public Etc10 As String 'la_etc10	varchar(32)	NULL 	
        Public normalRange As String
        Public maleLow As String
        Public maleHigh As String
        Public femaleLow As String
        Public femaleHigh As String
        Public childLow As String
        Public childHigh As String


    End Structure

    ''' <summary>
    ''' Numeric columns (ch_auto, ch_gdauto, ch_jrauto, ch_jyauto, ch_dup1, ch_dup, ch_orderchongto,
    ''' ch_oilto, ch_ohaesu, ch_ochongto) must not be NULL, because the conversions throw on DBNull.
    ''' Text columns turn NULL into "" through &amp; "" and are trimmed. Fields not set here keep
    ''' their defaults.
    ''' </summary>
    Private Function chReadFromDR(dR As DataRow) As chRecord
        Return New chRecord With {
            .Auto = CDbl(dR.Item("ch_auto")),
            .gdAuto = CDbl(dR.Item("ch_gdauto")),
            .jrAuto = CDbl(dR.Item("ch_jrauto")),
            .jyAuto = CDbl(dR.Item("ch_jyauto")),
            .Saup = Trim(dR.Item("ch_saup") & ""),
            .Weibgu = Trim(dR.Item("ch_weibgu") & ""),
            .Chart = Trim(dR.Item("ch_chart") & ""),
            .Yuhyung = Trim(dR.Item("ch_yuhyung") & ""),
            .Jinchal = Trim(dR.Item("ch_jinchal") & ""),
            .Ymd = Trim(dR.Item("ch_ymd") & ""),
            .Gubun = Trim(dR.Item("ch_gubun") & ""),
            .SebuGubun = Trim(dR.Item("ch_sebugubun") & ""),
            .JupYmd = Trim(dR.Item("ch_jupymd") & ""),
            .Dup1 = CInt(dR.Item("ch_dup1")),
            .Dup = CInt(dR.Item("ch_dup")),
            .ysCode = Trim(dR.Item("ch_yscode") & ""),
            .Chk = Trim(dR.Item("ch_chk") & ""),
            .Myung = GetStr(Trim(dR.Item("ch_myung") & ""), 0),
            .Ilto = Trim(dR.Item("ch_ilto") & ""),
            .Chongto = Trim(dR.Item("ch_chongto") & ""),
            .Haesu = Trim(dR.Item("ch_haesu") & ""),
            .Gumymd = Trim(dR.Item("ch_gumymd") & ""),
            .subCode = Trim(dR.Item("ch_subcode") & ""),
            .subMyung = GetStr(Trim(dR.Item("ch_submyung") & ""), 0),
            .sutakChk = Trim(dR.Item("ch_sutakchk") & ""),
            .Jungsang = Trim(dR.Item("ch_jungsang") & ""),
            .Values = GetStr(Trim(dR.Item("ch_values") & ""), 0),
            .mCodeGubun = Trim(dR.Item("ch_mcodegubun") & ""),
            .SaveChk = Trim(dR.Item("ch_savechk") & ""),
            .Yongbup = Trim(dR.Item("ch_yongbup") & ""),
            .Chamgo = GetStr(Trim(dR.Item("ch_chamgo") & ""), 0),
            .Username = Trim(dR.Item("ch_username") & ""),
            .DC = Trim(dR.Item("ch_dc") & ""),
            .orderDay = Trim(dR.Item("ch_orderday") & ""),
            .orderChongto = CLng(dR.Item("ch_orderchongto")),
            .oIlto = CDbl(dR.Item("ch_oilto")),
            .oHaesu = CInt(dR.Item("ch_ohaesu")),
            .oChongto = CInt(dR.Item("ch_ochongto")),
            .oYongbup = Trim(dR.Item("ch_oyongbup") & ""),
            .oSutak = Trim(dR.Item("ch_osutak") & ""),
            .Progress = Trim(dR.Item("ch_progress") & ""),
            .ProgressRtf = Trim(dR.Item("ch_progressrtf") & ""),
            .inDate = Trim(dR.Item("ch_indate") & ""),
            .acDate = Trim(dR.Item("ch_acdate") & ""),
            .opDate = Trim(dR.Item("ch_opdate") & ""),
            .acUser = Trim(dR.Item("ch_acuser") & ""),
            .opUser = Trim(dR.Item("ch_opuser") & ""),
            .acCert = Trim(dR.Item("ch_accert") & ""),
            .opCert = Trim(dR.Item("ch_opcert") & ""),
            .Etc1 = Trim(dR.Item("ch_etc1") & ""),
            .Etc2 = Trim(dR.Item("ch_etc2") & ""),
            .Etc3 = Trim(dR.Item("ch_etc3") & ""),
            .Etc4 = Trim(dR.Item("ch_etc4") & ""),
            .Etc5 = Trim(dR.Item("ch_etc5") & ""),
            .Etc6 = Trim(dR.Item("ch_etc6") & ""),
            .Etc7 = Trim(dR.Item("ch_etc7") & ""),
            .Etc8 = Trim(dR.Item("ch_etc8") & ""),
            .Etc9 = Trim(dR.Item("ch_etc9") & ""),
            .Etc10 = Trim(dR.Item("ch_etc10") & "")
        }
    End Function

    ''' <summary>
    ''' This converts every ch row with ch_gubun '03' in one month table into la rows and marks
    ''' their gd03 entries. When gdComplete, it also writes the master's subcode, name and normal
    ''' value back to the ch row.
    ''' </summary>
    Private Sub LabInterfaceConv(chTbl As String, laTbl As String, Bar As ProgressBarX, gdComplete As Boolean)

        Dim mySql As String = " SELECT * FROM " + chTbl + " "
        mySql += " WHERE ch_gubun = '03' "
        ' The ORDER BY starts with the same fields, in the same order, as Key below, which keeps
        ' each key group in consecutive rows. The saveKey check only compares neighbouring rows
        ' and depends on this.
        mySql += " ORDER BY ch_saup ASC, ch_weibgu ASC, ch_chart ASC, ch_yuhyung ASC, ch_jinchal ASC, ch_ymd ASC, ch_gubun ASC, ch_sebugubun ASC, ch_dup1 ASC, ch_dup ASC "

        Dim dt As DataTable = My_SELECT(myCon, mySql, WSREC.DBDir)
        ' rowCount is the progress denominator, and the early return keeps it nonzero.
        Dim rowCount As Integer = dt.Rows.Count

        If rowCount = 0 Then
            dt.Dispose()
            Return
        End If


        Dim rowNo As Integer = 0
        Dim saveKey As String = Nothing
        Dim chAuto As Integer = 0
        Dim gdAuto As Integer = 0
        ' For Each evaluates dt.Rows once, so reassigning dt to the la lookup below does not
        ' change which rows are iterated.
        For Each dR As DataRow In dt.Rows
            Dim chR As chRecord = chReadFromDR(dR) ' 임시파일처방 가져와..
            Dim laR As LaRecord = New LaRecord ' 처방 객체, 신규로
            Dim Key As String = chR.Saup + "," + chR.Weibgu + "," + chR.Chart + "," + chR.Yuhyung + "," + chR.Jinchal + "," +
                                        chR.Ymd + "," + chR.Gubun + "," + chR.SebuGubun + "," & chR.Dup1

            rowNo += 1

            Bar.Text = "검사인터페이스 변환(" & rowNo & "/" & rowCount & ") 처방일자:" & sFormat(chR.Ymd, "0000년 00월 00일") & " 차트번호:" & chR.Chart
            ' Int truncates, so row 1 of 3 shows 33 and the last row shows 100.
            Bar.Value = CInt(Int(rowNo / rowCount * 100))
            DoEvents(5)

            ' 검사결과(gd03)의 상태를 수탁완료로 변경..
            If gdAuto <> chR.gdAuto Then
                ' Only consecutive repeats of gd_auto are skipped. Because gd_auto is not in the
                ' ORDER BY, the same gd03 row can be updated again later with the same values.
                ' gdAuto starts at 0, so a leading row with ch_gdauto 0 sends no update.
                mySql = " UPDATE gd03 SET "
                If gdComplete = True Then
                    mySql += " gd_okchk = '2', "
                    mySql += " gd_chk = '1', "
                End If

                mySql += " gd_jupchk = '2' "
                mySql += " WHERE gd_auto = " & chR.gdAuto & " "

                My_EXECUTE(myCon, mySql, WSREC.DBDir)
                ' gdAuto and chAuto are Integer, so an id above Integer.MaxValue makes CInt throw.
                gdAuto = CInt(chR.gdAuto)
            End If

            ' saveKey starts as Nothing, which Trim turns into "". Key always holds commas, so the
            ' first row always opens a group.
            If Trim(saveKey) <> Trim(Key) Then
                ' 같지 않으면,,
                chAuto = CInt(chR.Auto)
                saveKey = Trim(Key)
            End If

            ' la08 ==> la23 구조로 변환
            laR.Auto = 0 ' 신규자료입력
            ' This starts as the row's own ch_auto and may be replaced by the group's first
            ' ch_auto further down.
            laR.chAuto = chR.Auto
            laR.gdAuto = chR.gdAuto
            laR.jyAuto = chR.jyAuto
            ' This must be built exactly like Key above, so that la_key matches the grouping used
            ' for chAuto.
            laR.Key = chR.Saup + "," + chR.Weibgu + "," + chR.Chart + "," + chR.Yuhyung + "," + chR.Jinchal + "," +
                                        chR.Ymd + "," + chR.Gubun + "," + chR.SebuGubun + "," & chR.Dup1

            laR.Dup = chR.Dup
            laR.Barno = ""
            laR.ysCode = chR.ysCode
            laR.subCode = chR.subCode
            laR.subMyung = chR.subMyung
            laR.Chk = chR.Chk
            laR.Beginymd = chR.Gumymd
            laR.Finishymd = chR.Gumymd
            laR.Values = SqlStr(chR.Values, 0)
            laR.Jungsang = chR.Jungsang

            laR.Chamgo = chR.Chamgo
            laR.abNormal = "0"
            laR.Danwi = ""
            laR.Equipno = 0
            laR.EquipComputer = ""
            laR.EquipLink = 0
            laR.midCode = "" ' 결과의 중분류
            laR.SampleType = ""
            laR.Labs = ""
            laR.LinkNO = ""
            laR.BarType = ""
            laR.Username = ""
            laR.Etc1 = ""
            laR.Etc2 = ""
            laR.Etc3 = ""
            laR.Etc4 = "1" ' 1:RTF 2:OBSERVE
            laR.Etc5 = ""
            laR.DC = chR.DC
            laR.inDate = chR.inDate
            laR.acDate = chR.acDate
            laR.opDate = chR.opDate
            laR.acUser = chR.acUser
            laR.opUser = chR.opUser
            laR.acCert = chR.acCert
            laR.opCert = chR.opCert
            laR.Etc6 = ""
            laR.Etc7 = ""
            laR.Etc8 = ""
            laR.Etc9 = ""
            laR.Etc10 = ""
            laR.maleHigh = ""
            laR.maleLow = ""
            laR.femaleHigh = ""
            laR.femaleLow = ""
            laR.childHigh = ""
            laR.childLow = ""
            laR.normalRange = ""

            ' This runs before the master lookup and the ch update. A blank subcode is therefore
            ' looked up as "1" and, when gdComplete, written back to ch_subcode as "1".
            If Trim(laR.subCode) = "" Then laR.subCode = "1" ' 소검사코드가 없는 경우

            ' Only with gdComplete are subMyung and Jungsang passed, so the master's test name and
            ' normal-result value replace the order's. Otherwise both keep the values copied from
            ' ch.
            If gdComplete = True Then
                kgsRead(laR.ysCode, laR.subCode, laR.maleHigh, laR.maleLow, laR.femaleHigh, laR.femaleLow,
                                        laR.childHigh, laR.childLow, laR.Danwi, laR.SampleType, laR.Labs, laR.BarType,
                                        laR.Etc1, laR.subMyung, laR.Jungsang)
            Else
                kgsRead(ysCode:=laR.ysCode, subCode:=laR.subCode, maleHigh:=laR.maleHigh, maleLow:=laR.maleLow, femaleHigh:=laR.femaleHigh, femaleLow:=laR.femaleLow,
                                        childHigh:=laR.childHigh, childLow:=laR.childLow, Danwi:=laR.Danwi, SampleType:=laR.SampleType, Labs:=laR.Labs, BarType:=laR.BarType,
                                        StatCode:=laR.Etc1)
            End If

            ' This covers a master row with a blank name and a blank name on the order. It also
            ' covers a missing master row when gdComplete, since kgsRead then clears subMyung.
            If Trim(laR.subMyung) = "" Then laR.subMyung = chR.Myung

            ' The six limits are joined by "|" in the order male, female, child, low before high.
            ' For example, "3.5|5.0|3.0|4.5||" when the child limits are blank, and "|||||" when
            ' no master row exists.
            laR.normalRange = laR.maleLow & "|" & laR.maleHigh & "|" & laR.femaleLow & "|" & laR.femaleHigh & "|" & laR.childLow & "|" & laR.childHigh

            ' 정상여부 판단하여, normal 후 jungsang에 결과값 저장..
            If gdComplete = True Then
                ' This marks the order row itself, because laR.chAuto still equals this row's own
                ' ch_auto here.
                laR.Chk = "1"
                mySql = " UPDATE " & chTbl & " SET "
                mySql += " ch_subcode = '" + EscStr(laR.subCode) + "', "
                mySql += " ch_submyung = '" + EscStr(laR.subMyung) + "', "
                mySql += " ch_jungsang = '" + EscStr(laR.Jungsang) + "', "
                mySql += " ch_chk = '1' "
                mySql += " WHERE ch_auto = " & laR.chAuto & " "

                My_EXECUTE(myCon, mySql, WSREC.DBDir)
            End If

            ' This must stay after the ch update above, which has to hit this row's own ch_auto.
            ' From here on, rows whose ch_mcodegubun is not J or M (either case) point at the
            ' ch_auto of the first row of their key group, so group members that differ only in
            ' Dup share one la_chauto. J and M rows keep their own ch_auto.
            If UCase(chR.mCodeGubun) <> "J" And UCase(chR.mCodeGubun) <> "M" Then
                laR.chAuto = chAuto
            End If

            ' la 테이블에 없냐??
            mySql = " SELECT la_auto FROM " & laTbl & " "
            mySql += " WHERE la_chauto = " & laR.chAuto & " "
            mySql += " AND la_dup = " & laR.Dup & " "

            dt = My_SELECT(myCon, mySql, WSREC.DBDir)
            ' Auto stays 0 when no la row has this chauto and dup. Otherwise the first match's
            ' la_auto is carried into REPLACE INTO, so the existing id is written again instead of
            ' a new one.
            laR.Auto = CDbl(If(dt.Rows.Count = 0, 0, dt.Rows(0).Item("la_auto")))
            dt.Dispose()


            mySql = $"REPLACE INTO {laTbl} ( "
            mySql += " la_auto, la_gdauto, la_chauto, la_jyauto, la_key, la_dup, la_barno, la_yscode, la_subcode, la_submyung, la_chk, la_beginymd, la_finishymd, la_values, la_jungsang, la_chamgo, la_abnormal, la_danwi, la_equipno, la_equipcomputer, la_equiplink, la_midcode, la_sampletype, la_labs, la_linkno, la_bartype, la_username, la_etc1, la_etc2, la_etc3, la_etc4, la_etc5, la_dc, la_indate, la_acdate, la_opdate, la_acuser, la_opuser, la_acsign, la_opsign, la_accert, la_opcert, la_etc6, la_etc7, la_etc8, la_etc9, la_etc10 "
            mySql += " ) VALUES ( "
            mySql += " " & laR.Auto & ", " & laR.gdAuto & ", " & laR.chAuto & ", " & laR.jyAuto & ", '" & EscStr(laR.Key) & "', " & laR.Dup & ", '" & EscStr(laR.Barno) & "', '" & EscStr(laR.ysCode) & "', '" & EscStr(laR.subCode) & "', "
            mySql += " '" & EscStr(laR.subMyung) & "', '" & EscStr(laR.Chk) & "', '" & EscStr(laR.Beginymd) & "', '" & EscStr(laR.Finishymd) & "', '" & laR.Values & "', '" & EscStr(laR.Jungsang) & "', '" & EscStr(laR.Chamgo) & "', "
            mySql += " '" & EscStr(laR.abNormal) & "', '" & EscStr(laR.Danwi) & "', " & laR.Equipno & ", '" & EscStr(laR.EquipComputer) & "', " & laR.EquipLink & ", '" & EscStr(laR.midCode) & "', '" & EscStr(laR.SampleType) & "', "
            mySql += " '" & EscStr(laR.Labs) & "', '" & EscStr(laR.LinkNO) & "', '" & EscStr(laR.BarType) & "', '" & EscStr(laR.Username) & "', '" & EscStr(laR.Etc1) & "', '" & EscStr(laR.Etc2) & "', '" & EscStr(laR.Etc3) & "', '" & EscStr(laR.Etc4) & "', "
            ' The value in the la_etc5 slot is normalRange, so laR.Etc5 is never written. Values
            ' must stay in the same order as the column list above, one per column, and la_acsign
            ' and la_opsign are always NULL.
            mySql += " '" & EscStr(laR.normalRange) & "', '" & EscStr(laR.DC) & "', '" & EscStr(laR.inDate) & "', '" & EscStr(laR.acDate) & "', '" & EscStr(laR.opDate) & "', '" & EscStr(laR.acUser) & "', '" & EscStr(laR.opUser) & "', NULL, NULL, "
            mySql += " '" & EscStr(laR.acCert) & "', '" & EscStr(laR.opCert) & "', '" & EscStr(laR.Etc6) & "', '" & EscStr(laR.Etc7) & "', '" & EscStr(laR.Etc8) & "', '" & EscStr(laR.Etc9) & "', '" & EscStr(laR.Etc10) & "' )"

            My_EXECUTE(myCon, mySql, WSREC.DBDir)
        Next

        dt.Dispose()
    End Sub

    ''' <summary>
    ''' This looks up the test master by code and subcode and uses only the first match. With no
    ''' match, every passed output is cleared except Jungsang, which keeps its incoming value.
    ''' </summary>
    Private Sub kgsRead(ysCode As String, subCode As String,
                        Optional ByRef maleHigh As String = "",
                        Optional ByRef maleLow As String = "",
                        Optional ByRef femaleHigh As String = "",
                        Optional ByRef femaleLow As String = "",
                        Optional ByRef childHigh As String = "",
                        Optional ByRef childLow As String = "",
                        Optional ByRef Danwi As String = "",
                        Optional ByRef SampleType As String = "",
                        Optional ByRef Labs As String = "",
                        Optional ByRef BarType As String = "",
                        Optional ByRef StatCode As String = "",
                        Optional ByRef subMyung As String = "",
                        Optional ByRef Jungsang As String = "")

        Dim mySql As String = " SELECT * FROM kgs "
        mySql += " WHERE gs_code = '" + EscStr(ysCode) + "' "
        mySql += " AND gs_subcode = '" + EscStr(subCode) + "' "

        Dim dt As DataTable = My_SELECT(myCon, mySql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            maleHigh = ""
            maleLow = ""
            femaleHigh = ""
            femaleLow = ""
            childHigh = ""
            childLow = ""
            Danwi = ""
            SampleType = ""
            Labs = ""
            BarType = ""
            StatCode = ""

            subMyung = ""

            dt.Dispose()
            Return

        Else
            Dim dR As DataRow = dt.Rows(0)
            Jungsang = Trim(dR.Item("gs_jungsang") & "")
            subMyung = Trim(dR.Item("gs_submyung") & "")
            maleHigh = Trim(dR.Item("gs_malehigh") & "")
            maleLow = Trim(dR.Item("gs_malelow") & "")
            femaleHigh = Trim(dR.Item("gs_femalehigh") & "")
            femaleLow = Trim(dR.Item("gs_femalelow") & "")
            childHigh = Trim(dR.Item("gs_childhigh") & "")
            childLow = Trim(dR.Item("gs_childlow") & "")
            Danwi = Trim(dR.Item("gs_danwi") & "")
            SampleType = Trim(dR.Item("gs_sampletype") & "")
            Labs = Trim(dR.Item("gs_labs") & "")
            BarType = Trim(dR.Item("gs_bartype") & "")
            StatCode = Trim(dR.Item("gs_statcode") & "")

            dt.Dispose()
            Return

        End If

    End Sub

    ''' <summary>
    ''' Nothing becomes "" before escaping. The result goes inside single quotes, as every caller
    ''' here places it.
    ''' </summary>
    Private Shared Function EscStr(s As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(s, ""))
    End Function
End Class
