Imports System.Reflection
Imports Dapper
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program the way a user does: logs in through frmLogin once, opens the main window,
''' and answers its message boxes by pressing their first button.
''' </summary>
Public Module TestHost
    Public Const ID As String = "ella", PWD As String = "ella1234"
    Private ReadOnly db As New MySqlConnection($"server=127.0.0.1;port={Global.ellaRio.My.MySettings.Default.DB_PORT};uid={ID};pwd={PWD};charset=utf8mb4;SslMode=Disabled")

    ''' <summary>
    ''' Starts as modMain does and logs in with the given ID and password, as a user fills frmLogin.
    ''' </summary>
    Public Function Login(Optional id As String = ID, Optional pwd As String = PWD, Optional ByRef messages As List(Of String) = Nothing) As frmLogin
        cspModCommon.DapperMapper.Initialize()
        Dim f As New frmLogin
        f.Show()
        f.txtID.Text = id
        f.txtPwd.Text = pwd
        messages = Answer(Sub() f.btnLogin.PerformClick())
        Return f
    End Function

    ''' <summary>
    ''' Logs in when not yet done, opens the main window and shows its page named page (e.g. "tpLymd").
    ''' </summary>
    Public Function OpenMain(page As String) As ellaRioMain
        If cspModCommon.modCommon.myCon Is Nothing Then Login()
        Dim main As New ellaRioMain
        main.Show()
        main.tabMain.SelectedTab = main.tabMain.TabPages(page)
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Runs action and presses the first button of every message box it shows; returns their texts.
    ''' Any other open form is handed to answerOther, which answers it when it is the one it expects.
    ''' </summary>
    Public Function Answer(action As Action, Optional answerOther As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim boxType = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm")
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                       If f.GetType() = boxType Then
                                           texts.Add(boxType.GetField("msgbox_text", flags).GetValue(f))
                                           CType(boxType.GetField("buttons", flags).GetValue(f), Button())(0).PerformClick()
                                       ElseIf answerOther IsNot Nothing Then
                                           answerOther(f)
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Types text into box key by key, as a user does: each key goes in at the caret.
    ''' </summary>
    Public Sub TypeIn(box As TextBox, text As String)
        box.Focus()
        box.SelectAll()
        For Each c In text : box.SelectedText = c : Next
    End Sub

    ''' <summary>
    ''' Runs test SQL with its values as parameters (@name from the object's properties).
    ''' </summary>
    Public Sub Sql(text As String, Optional param As Object = Nothing)
        db.Execute(text, param)
    End Sub

    Public Function Query(Of T)(text As String, Optional param As Object = Nothing) As List(Of T)
        Return db.Query(Of T)(text, param).ToList()
    End Function
End Module
