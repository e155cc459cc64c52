' Lets a user rescale the stored IlDanga and JbDanga of price records from each record's BoDanga,
' using four percentage boxes, a code range, a Yakgu filter from the combo and several check
' boxes. DangaConv is the entry point: it validates the inputs, fetches rows through YsRepository,
' JkRepository or YsJkRepository, computes the new prices in DangaCheckValue and writes them back
' with UpdateJkTable, raising ProgressBar after each row. With the date filter checked it works
' code by code from the ys table and may first insert a copy dated with the picker's day into the
' jk or hjk table. Otherwise it updates the joined rows in place. Enter in the last code box
' raises TextBoxEditKeyPressed, and leaving a code box zero-pads numeric codes so the range check
' compares them in numeric order.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class User단가변환

    ''' <summary>
    ''' Raised when Enter is pressed in txtLCode, which ends the focus chain in
    ''' TextKeyPressEventArgs.
    ''' </summary>
    Public Event TextBoxEditKeyPressed()
    Public Event CheckedChangedYangHan()
    ''' <summary>
    ''' Raised by DangaConv after each row, with the 1-based row number and the total row count.
    ''' </summary>
    Public Event ProgressBar(position As Integer, allcnt As Integer)

    ''' <summary>
    ''' Table names handed to the repositories in DangaConv. HjkTable receives the inserted copies
    ''' when chkYang is not checked.
    ''' </summary>
    Public ReadOnly Property YsTable As String
        Get
            Return "ys"
        End Get
    End Property

    Public ReadOnly Property JkTable As String
        Get
            Return "jk"
        End Get
    End Property

    Public ReadOnly Property HjkTable As String
        Get
            Return "hjk"
        End Get
    End Property

    ''' <summary>
    ''' Picker date as yyyyMMdd. DangaConv uses it both as the lookup date and as the date stamped
    ''' on inserted copies.
    ''' </summary>
    Public ReadOnly Property Ymd As String
        Get
            Return sFormat(DatePicker.EditValue, "yyyyMMdd")
        End Get
    End Property

    ''' <summary>
    ''' These rely on CheckState converting to Boolean, so Unchecked reads as False and any other
    ''' state reads as True.
    ''' </summary>
    Public ReadOnly Property ChkAllvalue As Boolean
        Get
            Return chkAll.CheckState
        End Get
    End Property

    Public ReadOnly Property ChkDangavalue As Boolean
        Get
            Return chkIlDanga.CheckState
        End Get
    End Property

    Public ReadOnly Property ChkYmdvalue As Boolean
        Get
            Return DateFilterCheck.CheckState
        End Get
    End Property

    Public ReadOnly Property ChkJbDangavalue As Boolean
        Get
            Return chkJbDanga.CheckState
        End Get
    End Property

    Public ReadOnly Property ChkBasevalue As Boolean
        Get
            Return chkBase.CheckState
        End Get
    End Property

    ''' <summary>
    ''' chkYmd_CheckedChanged calls this setter on every toggle of DateFilterCheck to switch the
    ''' picker between read-only and editable.
    ''' </summary>
    Public Property ReadOnlyCheck As Boolean
        Get
            Return DateFilterCheck.CheckState
        End Get
        Set(value As Boolean)
            If DateFilterCheck.CheckState = value Then
                DatePicker.ReadOnly = True
            Else
                DatePicker.ReadOnly = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' True checks chkYang and False checks HanBangCheck. DangaConv reads chkYang.Checked to choose
    ''' between JkTableInsert and HjkTableInsert.
    ''' </summary>
    Public Property ChkHanYvalue As Boolean
        Get
            Return chkYang.CheckState
        End Get
        Set(value As Boolean)
            If value Then
                chkYang.Checked = True
            Else
                HanBangCheck.Checked = True
            End If
        End Set
    End Property

    Public Sub New()

        InitializeComponent()
        ' These steps need the controls built by InitializeComponent. The four percentage boxes
        ' start at 100, a factor of 1, and the combo starts at its first entry.
        ReadOnlyCheck = True
        SelectedFocus()
        AddTextValue()
        AddComboYakgu()
        DatePicker.EditValue = DateTime.Now

    End Sub

    Private Sub SelectedFocus()

        txtIlban1.Focus()

    End Sub

    Private Sub AddTextValue()

        txtIlban1.Text = "100"
        txtIlban2.Text = "100"
        txtJabo1.Text = "100"
        txtJabo2.Text = "100"

    End Sub

    Private Sub AddComboYakgu()

        ' Each item starts with its one-character code, which DangaConv reads with Strings.Left.
        ' Only 1, 2, 3 and 8 pass through as filters, and anything else becomes "0".
        With YakguCombo.Properties.Items
            .Clear()
            .Add("0 전체")
            .Add("1 수가")
            .Add("2 준용")
            .Add("3 국산보험등제약")
            .Add("8 일반재료대")
        End With

        With YakguCombo
            .EditValue = "0 전체"
        End With

    End Sub

    ''' <summary>
    ''' Returns 0 for Nothing, blank or non-numeric text, since Nothing?.Trim yields Nothing and
    ''' IsNumeric rejects it. DangaConv treats a BoDanga of 0 as nothing to convert.
    ''' </summary>
    Private Function GetDangaValue(text As String) As Double

        If IsNumeric(text?.Trim) Then Return CType(text, Double)
        Return 0

    End Function

    Private Sub chkYmd_CheckedChanged(sender As Object, e As EventArgs) Handles DateFilterCheck.CheckedChanged
        If DateFilterCheck.CheckState Then
            ReadOnlyCheck = True
        Else
            ReadOnlyCheck = False
        End If
    End Sub

    Private Sub SelectAllText()

        txtIlban1.SelectAll()
        txtIlban2.SelectAll()
        txtJabo1.SelectAll()
        txtJabo2.SelectAll()
        txtFCode.SelectAll()
        txtLCode.SelectAll()

    End Sub

    ''' <summary>
    ''' Checks the four percentage boxes in order and stops at the first non-numeric one, showing a
    ''' message that names it, so GetPercentage is only reached with numbers.
    ''' </summary>
    Private Function CheckTextValue() As Boolean

        If Not IsNumeric(txtIlban1.Text) Then
            Msg("일반단가 재료대 값을 입력해주세요.!! ※ (기본값 100) ※", MessageBoxButtons.OK, 1, "")
            Return False
        ElseIf Not IsNumeric(txtIlban2.Text) Then
            Msg("일반단가 행위료 값을 입력해주세요.!! ※ (기본값 100) ※", MessageBoxButtons.OK, 1, "")
            Return False
        ElseIf Not IsNumeric(txtJabo1.Text) Then
            Msg("자보단가 재료대 값을 입력해주세요.!! ※ (기본값 100) ※", MessageBoxButtons.OK, 1, "")
            Return False
        ElseIf Not IsNumeric(txtJabo2.Text) Then
            Msg("자보단가 행위료 값을 입력해주세요.!! ※ (기본값 100) ※", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Turns a percentage box into a factor, e.g. "90" becomes 0.9. CheckTextValue has already
    ''' rejected blank and non-numeric boxes before this is reached.
    ''' </summary>
    Private Function GetPercentage(text As String) As Double
        Return CType(text?.Trim, Double) / 100
    End Function

    ''' <summary>
    ''' Overwrites ilDanga and jbDanga only when their check boxes are ticked. An unticked price
    ''' keeps the value the caller read, so the later update writes it back unchanged. Yakgu 1 and 2
    ''' use the second boxes with 3 as RoundD's precision argument, and other codes use the first
    ''' boxes with 0. Example: BoDanga 1000, Yakgu "2" and txtIlban2 "90" give RoundD(900, 3, ...).
    ''' </summary>
    Private Sub DangaCheckValue(Yakgu As String, BoDanga As Double, ByRef ilDanga As Double, ByRef jbDanga As Double)

        Dim Ilban1Data As Double = GetPercentage(txtIlban1.Text)
        Dim Ilban2Data As Double = GetPercentage(txtIlban2.Text)
        Dim JabooneData As Double = GetPercentage(txtJabo1.Text)
        Dim JabotwoData As Double = GetPercentage(txtJabo2.Text)

        Dim chkData As Boolean = ChkDangavalue
        Dim chkjabo As Boolean = ChkJbDangavalue

        If Trim(Yakgu) = "1" Or Trim(Yakgu) = "2" Then
            If chkData Then ilDanga = RoundD(BoDanga * Ilban2Data, 3, False, "")
            If chkjabo Then jbDanga = RoundD(BoDanga * JabotwoData, 3, False, "")
        Else
            If chkData Then ilDanga = RoundD(BoDanga * Ilban1Data, 0, False, "")
            If chkjabo Then jbDanga = RoundD(BoDanga * JabooneData, 0, False, "")
        End If

    End Sub

    ''' <summary>
    ''' Runs the whole conversion. Each validation failure shows a message and returns before any
    ''' repository call, and the completion message is reached only after a non-empty list has been
    ''' processed.
    ''' </summary>
    Public Sub DangaConv()

        Dim SCode As String = Trim(txtFCode.Text)
        Dim LCode As String = Trim(txtLCode.Text)

        ' This is an ordinal string comparison. It matches numeric order only because numeric
        ' codes are padded to eight digits when their box is left.
        If SCode > LCode Then
            Msg("코드입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub
        End If
        If CheckTextValue() = False Then Exit Sub

        ' At least one of the two prices must be selected, otherwise DangaCheckValue would change
        ' nothing.
        If Not chkIlDanga.Checked And Not chkJbDanga.Checked Then
            Msg("일반단가나 자보단가 둘중 하나는 변환하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim IncludeBase As Boolean = False
        If ChkBasevalue Then IncludeBase = True
        Dim yg As String = Strings.Left(YakguCombo.Text, 1)
        Dim GCode As String = Trim(yg)

        If GCode <> "1" AndAlso GCode <> "2" AndAlso GCode <> "3" AndAlso GCode <> "8" Then yg = "0"

        ' GasanNo is a String, so it ends up as "0", "1" or "2". If both options were checked,
        ' optGasan2 would win because it is tested last.
        Dim GasanNo As String = 0
        If optGasan1.Checked Then GasanNo = 1
        If optGasan2.Checked Then GasanNo = 2

        If ChkYmdvalue Then
            ' On the date path there is one entry per code in the range. Each code is looked up
            ' twice in the jk table, first with GetJkDataDESC and then with GetJkDataASC, and each
            ' match found is recalculated and updated.
            Dim dt As List(Of YsModel) = YsRepository.GetSearchCode(ChkAllvalue, YsTable, IncludeBase, SCode, LCode, yg)
            If dt.Count = 0 Then Msg("변환할 약수가가 없습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub

            Dim j As Integer
            For Each row As YsModel In dt

                j += 1

                Dim YsCode As String = row.code
                Dim YsYakgu As String = row.yakgu

                Dim JkModel As HealthClaimModel = JkRepository.GetJkDataDESC _
                    (JkTable, YsCode, Ymd, IncludeBase, GasanNo)

                If Not IsNothing(JkModel) Then

                    Dim JkYmd As String = Trim(JkModel.Ymd)

                    Dim BoDanga As Double = GetDangaValue(JkModel.Bodanga)
                    Dim JbDanga As Double = GetDangaValue(JkModel.Jbdanga)
                    Dim IlDanga As Double = GetDangaValue(JkModel.Ildanga)

                    If BoDanga <> 0 Then

                        DangaCheckValue(YsYakgu, BoDanga, IlDanga, JbDanga)

                        ' When the found record is dated differently from the picker, it is
                        ' restamped with the picker date and the new prices and inserted as a new
                        ' row. The update below then targets that new date.
                        If Trim(JkYmd) <> Trim(Ymd) Then

                            JkModel.Ymd = Ymd
                            JkModel.Jbdanga = JbDanga
                            JkModel.Ildanga = IlDanga
                            If chkYang.Checked Then
                                JkRepository.JkTableInsert(JkModel, JkTable)
                            Else
                                HjkRepository.HjkTableInsert(JkModel, HjkTable)
                            End If

                        End If

                        JkRepository.UpdateJkTable(JkTable, JbDanga, IlDanga, YsCode, JkModel.Ymd)

                    End If

                End If

                ' This second lookup runs for every code, even when the first found nothing or had
                ' a BoDanga of 0.
                Dim JkData As HealthClaimModel = JkRepository.GetJkDataASC _
                    (JkTable, YsCode, Ymd, IncludeBase, GasanNo)

                If Not IsNothing(JkData) Then
                    Dim BoDanga As Double = GetDangaValue(JkData.Bodanga)
                    Dim JbDanga As Double = GetDangaValue(JkData.Jbdanga)
                    Dim IlDanga As Double = GetDangaValue(JkData.Ildanga)

                    If BoDanga <> 0 Then
                        DangaCheckValue(YsYakgu, BoDanga, IlDanga, JbDanga)
                        JkRepository.UpdateJkTable(JkTable, JbDanga, IlDanga, YsCode, JkData.Ymd)
                    End If
                End If

                ' The position is 1-based: the 3rd of 40 rows raises (3, 40).
                RaiseEvent ProgressBar(j, dt.Count)

            Next

        Else
            ' Without the date filter, one joined query returns the rows with their own dates, and
            ' each row is updated in place.
            Dim dt As List(Of HealthClaimModel) = YsJkRepository.GetYsJkValue _
                (ChkAllvalue, YsTable, JkTable, SCode, LCode, IncludeBase, yg, GasanNo)

            If dt.Count = 0 Then Msg("변환할 약수가가 없습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub

            Dim i As Integer
            For Each row As HealthClaimModel In dt

                i += 1
                Dim BoDanga As Double = GetDangaValue(row.Bodanga)
                Dim JbDanga As Double = GetDangaValue(row.Jbdanga)
                Dim IlDanga As Double = GetDangaValue(row.Ildanga)

                If BoDanga <> 0 Then
                    DangaCheckValue(row.Yakgu, BoDanga, IlDanga, JbDanga)
                End If

                ' This update runs for every row, including rows whose BoDanga was 0 and were left
                ' unconverted.
                JkRepository.UpdateJkTable(JkTable, JbDanga, IlDanga, row.Code, row.Ymd)
                RaiseEvent ProgressBar(i, dt.Count)

            Next

        End If

        Msg("단가변환이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")

    End Sub

    ''' <summary>
    ''' Enter walks focus through the boxes in input order, from txtIlban1 to txtLCode, and in
    ''' txtLCode raises TextBoxEditKeyPressed instead. Other keys pass through untouched.
    ''' sender.name is resolved late-bound.
    ''' </summary>
    Private Sub TextKeyPressEventArgs(sender As Object, e As KeyPressEventArgs) Handles txtLCode.KeyPress, txtIlban2.KeyPress, txtJabo1.KeyPress, txtJabo2.KeyPress,
                txtIlban1.KeyPress, txtFCode.KeyPress

        If e.KeyChar = vbCr Then

            Select Case sender.name

                Case txtIlban1.Name
                    txtIlban2.Focus()

                Case txtIlban2.Name
                    txtJabo1.Focus()

                Case txtJabo1.Name
                    txtJabo2.Focus()

                Case txtJabo2.Name
                    txtFCode.Focus()

                Case txtFCode.Name
                    txtLCode.Focus()

                Case txtLCode.Name
                    RaiseEvent TextBoxEditKeyPressed()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' A click in any of the six boxes selects the text of all six, not only the clicked one.
    ''' </summary>
    Private Sub Text_Click(sender As Object, e As EventArgs) Handles txtLCode.Click, txtIlban2.Click, txtJabo1.Click, txtJabo2.Click,
            txtIlban1.Click, txtFCode.Click

        SelectAllText()

    End Sub

    ''' <summary>
    ''' Numeric codes are padded to eight digits when the box is left, so "123" becomes "00000123".
    ''' </summary>
    Private Sub TextBox_Leave(sender As Object, e As EventArgs) Handles txtFCode.Leave, txtLCode.Leave

        Dim TextData As String = Trim(sender.Text)

        ' Non-numeric text is left as typed, so such codes reach DangaConv's range check unpadded.
        If IsNumeric(TextData) Then
            With sender
                Select Case .name
                    Case txtFCode.Name, txtLCode.Name
                        .Text = sFormat(TextData, "00000000")
                End Select
            End With
        End If


    End Sub

End Class
