' Adds price records for one date across a code range. The user types a date and a start and end
' code, or checks chkAll for every code, and ysAdd loads the matching rows through YsJkRepository.
' Each row is written to the ys and jk tables, or to hys and hjk when chkHan is checked, and is
' also passed to yj. Prices come from each row's Bodanga and the two percentage pairs in WSREC.
' The key and leave handlers pad what is typed so that Ymd and the code range compare correctly,
' and the events let the host react to the final Enter and follow progress.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class User약수가추가
    Public Event TextBoxEditKeyPressed()
    Public Event CheckedChangedYangHan()
    Public Event ProgressBar(ByVal position As Integer, ByVal allcnt As Integer)

    ''' <summary>
    ''' Table names passed to the repositories. hys and hjk replace ys and jk when chkHan is
    ''' checked, and yj is used in both cases.
    ''' </summary>
    ReadOnly Property YsTable() As String
        Get
            Return "ys"
        End Get
    End Property

    ReadOnly Property JkTable() As String
        Get
            Return "jk"
        End Get
    End Property

    ReadOnly Property YjTable() As String
        Get
            Return "yj"
        End Get
    End Property

    ReadOnly Property HysTable() As String
        Get
            Return "hys"
        End Get
    End Property

    ReadOnly Property HjkTable() As String
        Get
            Return "hjk"
        End Get
    End Property

    ''' <summary>
    ''' Year, month and day are concatenated as typed. An eight-character result depends on the
    ''' padding done when each box is left.
    ''' </summary>
    ReadOnly Property Ymd As String
        Get
            Return String.Format("{0}{1}{2}", Trim(Me.txtSyy.Text), Trim(Me.txtSmm.Text), Trim(Me.txtSdd.Text))
        End Get
    End Property

    Property Scode As String
        Set(ByVal value As String)
            Me.txtSCode.Text = value
        End Set
        Get
            Return Trim(Me.txtSCode.Text)
        End Get
    End Property

    Property Ecode As String
        Set(ByVal value As String)
            Me.txtECode.Text = value
        End Set
        Get
            Return Trim(Me.txtECode.Text)
        End Get
    End Property

    ''' <summary>
    ''' CheckState converts to True for Checked and also for Indeterminate. When True, the insert
    ''' methods skip rows that already exist; when False, they insert whether or not the row exists.
    ''' </summary>
    ReadOnly Property ChkAddvalue As Boolean
        Get
            Return Me.chkAdd.CheckState
        End Get
    End Property

    ''' <summary>
    ''' Setting True checks chkYang and setting False checks chkHan, without unchecking the other
    ''' box here. Reading returns only chkYang's state, while ysAdd branches on chkHan directly.
    ''' </summary>
    Property ChkHanYvalue As Boolean
        Set(ByVal value As Boolean)
            If value Then
                Me.chkYang.Checked = True
            Else
                Me.chkHan.Checked = True
            End If
        End Set
        Get
            Return Me.chkYang.CheckState()
        End Get
    End Property

    ReadOnly Property ChkKibonvalue As Boolean
        Get
            Return Me.chkKibon.CheckState
        End Get
    End Property

    ''' <summary>
    ''' Reads the same box as ChkAddvalue.
    ''' </summary>
    ReadOnly Property Chkvalue As Boolean
        Get
            Return Me.chkAdd.CheckState
        End Get
    End Property

    ''' <summary>
    ''' True fills the widest code range and raises TextBoxEditKeyPressed as if Enter had been
    ''' pressed on the end code. False empties both codes and puts the caret in the start code.
    ''' </summary>
    Property ChkAllvalue As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                Me.txtSCode.Text = "00000000"
                Me.txtECode.Text = "ZZZZZZZZ"
                RaiseEvent TextBoxEditKeyPressed()
            Else
                Me.txtSCode.Text = ""
                Me.txtECode.Text = ""
                Me.txtSCode.Focus()
            End If
        End Set
        Get
            Return Me.chkAll.CheckState
        End Get
    End Property

    ''' <summary>
    ''' The date boxes start at today, so Ymd is in the form yyyyMMdd unless the user changes it.
    ''' </summary>
    Sub New()
        InitializeComponent()
        SelectAllText()
        Me.txtSyy.Text = modCommon.sFormat(Date.Now, "yyyy")
        Me.txtSmm.Text = modCommon.sFormat(Date.Now, "MM")
        Me.txtSdd.Text = modCommon.sFormat(Date.Now, "dd")
    End Sub

    Private Sub SelectAllText()
        Me.txtSyy.SelectAll()
        Me.txtSmm.SelectAll()
        Me.txtSdd.SelectAll()
        Me.txtSCode.SelectAll()
        Me.txtECode.SelectAll()

    End Sub

    ''' <summary>
    ''' With chkAll on, no code range is sent, so the typed codes are ignored.
    ''' </summary>
    Private Function GetYsjkList() As List(Of HealthClaimModel)

        If ChkAllvalue = True Then
            Return YsJkRepository.GetAllValue(Me.YsTable, Me.JkTable, Me.Ymd, ChkKibonvalue)
        Else
            Return YsJkRepository.GetValue(Me.YsTable, Me.JkTable, Me.Scode, Me.Ecode, Me.Ymd, ChkKibonvalue)
        End If
    End Function

    Sub ysAdd()
        Dim preCode As String = ""

        Dim pl1 As Double, pl2 As Double, pl3 As Double, pl4 As Double

        ' Each setting holds two three-digit percentages. For example, IlbanPer "100090" gives pl1
        ' 1.0 and pl2 0.9. A non-numeric first part of IlbanPer gives 0; any other non-numeric
        ' part gives 1.
        pl1 = If(IsNumeric(Strings.Left(WSREC.IlbanPer, 3)) = True, CDbl(Strings.Left(WSREC.IlbanPer, 3)) / 100, 0) '정상
        pl2 = If(IsNumeric(Mid(WSREC.IlbanPer, 4, 3)) = True, CDbl(Mid(WSREC.IlbanPer, 4, 3)) / 100, 1)
        pl3 = If(IsNumeric(Strings.Left(WSREC.JaboPer, 3)) = True, CDbl(Strings.Left(WSREC.JaboPer, 3)) / 100, 1)
        pl4 = If(IsNumeric(Mid(WSREC.JaboPer, 4, 3)) = True, CDbl(Mid(WSREC.JaboPer, 4, 3)) / 100, 1)

        ' Codes are compared as text. The Leave handler pads numeric codes to eight characters so
        ' their order lines up, and "00000000" to "ZZZZZZZZ" spans every code.
        If Trim(Scode) > Trim(Ecode) Then
            Msg("코드입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim ysjkList = Me.GetYsjkList()
        Dim no As Integer = 0
        If ysjkList.Count = 0 Then
            Msg("변환할 약수가가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim allcnt = ysjkList.Count
        ' preCode holds only the last code seen, so each ZZZ code's jk rows (hjk for 한방) are
        ' deleted once per run of adjacent rows with that code, before anything is inserted for it.
        For Each tJoin In ysjkList
            no += 1
            ' chkHan picks the hys/hjk path; otherwise the ys/jk path is used. The rates are
            ' passed on unchanged either way.
            If Me.chkHan.Checked = True Then
                If Trim(preCode) <> Trim(tJoin.Code) And Strings.Left(tJoin.Code, 3) = "ZZZ" Then
                    JkRepository.DeleteJkCode(Me.HjkTable, tJoin.Code, Me.Ymd)
                    preCode = tJoin.Code
                End If
                Me.HysInsert(tJoin, pl1, pl2, pl3, pl4)

            Else
                If Trim(preCode) <> Trim(tJoin.Code) And Strings.Left(tJoin.Code, 3) = "ZZZ" Then
                    JkRepository.DeleteJkCode(Me.JkTable, tJoin.Code, Me.Ymd)
                    preCode = tJoin.Code
                End If
                Me.YsInsert(tJoin, pl1, pl2, pl3, pl4)
            End If
            ' Passes the current position and the total, e.g. 3 and 120.
            RaiseEvent ProgressBar(no, allcnt)
        Next
        Msg("약수가추가 작업이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' Writes one row to hys, then hjk, then yj, in that order. The hjk price is computed on tJoin
    ''' itself, so YjRepository.ReplaceAdd receives the updated Jbdanga and Ildanga.
    ''' </summary>
    Sub HysInsert(ByVal tJoin As HealthClaimModel, ByVal IlI As Double, ByVal IlII As Double, ByVal JaboI As Double, ByVal JaboII As Double)
        Dim ysCheck = YsRepository.YsExist(tJoin.Code, Me.HysTable)

        ' And binds tighter than Or, so the insert runs when the code is absent, or when it exists
        ' and chkAdd is unchecked.
        If ysCheck = True And Me.ChkAddvalue = False Or ysCheck = False Then
                HysRepository.HysTableInsert(tJoin, Me.HysTable)
        End If

        Dim jkCheck = JkRepository.JkExist(tJoin.Code, tJoin.Ymd, Me.HjkTable)
        Dim boDanga As Decimal

        If jkCheck = True And Me.ChkAddvalue = False Or jkCheck = False Then
            ' An unparseable Bodanga reads as 0, so both computed prices become 0.
            Decimal.TryParse(tJoin.Bodanga, boDanga)
            ' ZZZ codes keep the Jbdanga and Ildanga they arrived with.
            If Strings.Left(tJoin.Code, 3) <> "ZZZ" Then
                ' Yakgu "1" or "2" selects the second percentage of each pair. For example,
                ' Bodanga "1000" with Yakgu "1" and JaboII 0.9 sets Jbdanga to "900".
                Dim blnJabo As Boolean = tJoin.Yakgu = "1" OrElse tJoin.Yakgu = "2"
                Dim jbPer = If(blnJabo, JaboII, JaboI)
                Dim ilPer = If(blnJabo, IlII, IlI)
                tJoin.Jbdanga = CStr(boDanga * jbPer)
                tJoin.Ildanga = CStr(boDanga * ilPer)
            End If
            HjkRepository.HjkTableInsert(tJoin, Me.HjkTable)
        End If

        YjRepository.ReplaceAdd(tJoin, Me.YjTable)
    End Sub

    ''' <summary>
    ''' Runs the same steps as HysInsert against ys, jk and yj, except that yj is updated through
    ''' YjReplaceAdd.
    ''' </summary>
    Sub YsInsert(ByVal tJoin As HealthClaimModel, ByVal IlI As Double, ByVal IlII As Double, ByVal JaboI As Double, ByVal JaboII As Double)
        Dim ysCheck = YsRepository.YsExist(tJoin.Code, Me.YsTable)

        If ysCheck = True And Me.ChkAddvalue = False Or ysCheck = False Then
            YsRepository.YsTableInsert(tJoin, Me.YsTable)
        End If

        Dim jkCheck = JkRepository.JkExist(tJoin.Code, tJoin.Ymd, Me.JkTable)

        If jkCheck = True And Me.ChkAddvalue = False Or jkCheck = False Then
            Dim boDanga As Decimal
            Decimal.TryParse(tJoin.Bodanga, boDanga)
            If Strings.Left(tJoin.Code, 3) <> "ZZZ" Then
                Dim blnJabo As Boolean = tJoin.Yakgu = "1" OrElse tJoin.Yakgu = "2"
                Dim jbPer = If(blnJabo, JaboII, JaboI)
                Dim ilPer = If(blnJabo, IlII, IlI)
                tJoin.Jbdanga = CStr(boDanga * jbPer)
                tJoin.Ildanga = CStr(boDanga * ilPer)
            End If

            JkRepository.JkTableInsert(tJoin, Me.JkTable)
        End If

        YjRepository.YjReplaceAdd(tJoin, Me.YjTable)
    End Sub

    ''' <summary>
    ''' Swallows any key except Backspace, letters, digits and whitespace by marking it handled.
    ''' </summary>
    Private Sub TextNumber(ByVal sender As Object,
                           ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar <> ControlChars.Back _
        AndAlso Not Char.IsLetterOrDigit(e.KeyChar) _
        And Not Char.IsWhiteSpace(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter pads a numeric value and moves focus year, month, day, start code, end code. Enter on
    ''' the end code raises TextBoxEditKeyPressed for the host. Enter on a non-numeric value does
    ''' nothing.
    ''' </summary>
    Private Sub TextBoxEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSdd.KeyPress, txtSCode.KeyPress, txtSyy.KeyPress, txtSmm.KeyPress, txtECode.KeyPress
        If e.KeyChar = vbCr Then
            Dim tvalue As String = Trim(sender.Text)
            If IsNumeric(tvalue) = True Then
                ' sender is late-bound, so the box is identified by comparing its Name with each
                ' field's Name.
                Select Case sender.name
                    Case Me.txtSyy.Name
                        sender.Text = modCommon.sFormat(tvalue, "0000")
                        Me.txtSmm.Focus()
                    Case Me.txtSmm.Name, Me.txtSdd.Name
                        sender.Text = modCommon.sFormat(tvalue, "00")
                        If sender.name = Me.txtSmm.Name Then
                            Me.txtSdd.Focus()
                        Else
                            Me.txtSCode.Focus()
                        End If
                    Case Me.txtSCode.Name, Me.txtECode.Name
                        sender.Text = modCommon.sFormat(tvalue, "00000000")
                        If sender.name = Me.txtSCode.Name Then
                            Me.txtECode.Focus()
                        Else
                            RaiseEvent TextBoxEditKeyPressed()
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking any of the five boxes selects the text in all of them, so typing replaces the
    ''' clicked box's value.
    ''' </summary>
    Private Sub txtSCode_Click(sender As Object, e As EventArgs) Handles txtSCode.Click, txtSdd.Click, txtSyy.Click, txtSmm.Click, txtECode.Click
        Call SelectAllText()
    End Sub

    Private Sub TextBoxs_Leave(sender As Object, e As EventArgs) Handles txtSdd.Leave, txtSCode.Leave, txtSyy.Leave, txtSmm.Leave, txtECode.Leave
        Dim tvalue As String = Trim(sender.Text)

        ' Formats when the box is left, so a value can be typed digit by digit first.
        If IsNumeric(tvalue) = True Then
            Select Case sender.name
                Case Me.txtSyy.Name
                    sender.Text = modCommon.sFormat(tvalue, "0000")
                Case Me.txtSmm.Name, Me.txtSdd.Name
                    sender.Text = modCommon.sFormat(tvalue, "00")
                Case Me.txtSCode.Name, Me.txtECode.Name
                    sender.Text = modCommon.sFormat(tvalue, "00000000")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Feeds chkAll's new state back through the ChkAllvalue setter, so checking fills the full
    ''' code range and unchecking clears it.
    ''' </summary>
    Private Sub chkAll_CheckStateChanged(sender As Object, e As EventArgs) Handles chkAll.CheckStateChanged
        If Me.ChkAllvalue = True Then
            ChkAllvalue = True
        Else
            ChkAllvalue = False
        End If
    End Sub

End Class
