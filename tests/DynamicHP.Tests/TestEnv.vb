Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通：インストールフォルダ（= Application.StartupPath = テストの出力フォルダ）の初期化、
''' UI スレッドでの実行、モーダルダイアログへの応答、非公開メンバーの呼び出し。
''' </summary>
Public Module TestEnv

#Region "インストールフォルダ"

    ''' <summary>インストールフォルダ（末尾は区切り文字）</summary>
    Public ReadOnly Property Root As String
        Get
            ' StartupPath has no trailing separator, so one is added; P joins its relative path
            ' straight onto this.
            Return Application.StartupPath & Path.DirectorySeparatorChar
        End Get
    End Property

    ''' <summary>インストールフォルダ内のパス（\ 区切りで指定）</summary>
    Public Function P(ByVal relative As String) As String
        ' Callers always write backslash paths; each backslash becomes the platform separator, so
        ' the same strings work on any OS.
        Return Root & relative.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>前のテストが作ったものを消し、dyn.zip だけが置かれた新しいインストールにする</summary>
    Public Sub Reset()
        ' Only these folders and the two files below are deleted; anything else in the output
        ' folder stays.
        For Each d As String In {"dyn", "dyn_export", "B_System", "B_Html", "System"}
            If Directory.Exists(P(d)) Then Directory.Delete(P(d), True)
        Next
        For Each f As String In {"dyn_srv.ini", "DynamicHP.log"}
            If File.Exists(P(f)) Then File.Delete(P(f))
        Next
        ' Clearing both lists stops one test's leftover answers or recorded dialogs from affecting
        ' the next.
        Dialogs.Clear()
        Answers.Clear()
    End Sub

    ''' <summary>データベースへの更新 SQL（値は ? のパラメータ）</summary>
    Public Sub Sql(ByVal text As String, ParamArray values() As Object)
        ' OleDb の型名はスタブと System.Data の両方にあるため、clsDB と同じアセンブリの型を使う
        Dim t As Type = GetType(clsDB).Assembly.GetType("System.Data.OleDb.OleDbParameter")
        ' The parameters are positional: p0, p1… are only labels, and values must be in the same
        ' order as the ? marks.
        Dim ps As Array = Array.CreateInstance(t, values.Length)
        For i As Integer = 0 To values.Length - 1
            ps.SetValue(Activator.CreateInstance(t, "p" & i, values(i)), i)
        Next
        Dim con = clsDB.OpenDB(False)
        Try
            ' A False result fails the test, with the SQL text as the message.
            Assert.True(clsDB.UpdateData(con, text, ps, False), text)
        Finally
            clsDB.CloseDB(con)
        End Try
    End Sub

    ''' <summary>データベースからの取得</summary>
    Public Function Query(ByVal text As String) As DataTable
        Dim con = clsDB.OpenDB(False)
        Try
            ' The connection is closed in Finally even if the query throws.
            Return clsDB.GetDataFromSql(con, text)
        Finally
            clsDB.CloseDB(con)
        End Try
    End Function

#End Region

#Region "UI スレッドとダイアログ"

    ''' <summary>応答の順番待ち（ダイアログのボタンの表示文字列）</summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>表示されたダイアログ（タイトル：本文）</summary>
    Public ReadOnly Dialogs As New List(Of String)

    ''' <summary>STA スレッドで実行し、モーダルダイアログには Answers の順に応答する</summary>
    Public Sub RunUi(ByVal body As Action)
        ' Carries an exception from the UI thread back to the caller.
        Dim err As Exception = Nothing
        Dim th As New Thread(Sub()
                                 ' The timer belongs to the new thread, so Tick runs only while
                                 ' body pumps messages, whether through Show, DoEvents or a modal
                                 ' loop.
                                 Using tm As New System.Windows.Forms.Timer With {.Interval = 100}
                                     Dim waited As Integer = 0
                                     ' The wait count lives only in the value that AnswerDialog
                                     ' returns and gets back on the next tick.
                                     AddHandler tm.Tick, Sub() waited = AnswerDialog(waited)
                                     tm.Start()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         err = ex
                                     End Try
                                     tm.Stop()
                                 End Using
                             End Sub)
        ' Windows Forms and its modal dialogs require a single-threaded apartment.
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        ' A UI that hangs fails the test after five minutes instead of blocking the whole run.
        If Not th.Join(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("UI が終わりません")
        ' The inner exception's text, including its stack trace, becomes the message, so the
        ' UI-thread origin shows in the test report.
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ' 一番上のモーダルダイアログに応答する（応答が無いまま 5 秒たてばキャンセル扱いで閉じる）
    Private Function AnswerDialog(ByVal waited As Integer) As Integer
        ' OpenForms lists forms in the order they were opened, so the last visible modal form is
        ' the top of any stack of nested dialogs.
        Dim dlg As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dlg Is Nothing Then Return 0
        Dim buttons = AllControls(dlg).OfType(Of Button)().ToList()
        If Answers.Count = 0 Then
            ' 50 ticks of 100 ms gives the dialog about five seconds before it is cancelled.
            If waited < 50 Then Return waited + 1
            Dialogs.Add("【応答なし】" & DialogText(dlg))
            dlg.DialogResult = DialogResult.Cancel
            dlg.Close()
            Return 0
        End If
        Dim want As String = Answers.Peek()
        ' First an exact match with & mnemonics removed; if none, a contains match, so "Yes" finds
        ' a button labelled "Yes(&Y)", which reads "Yes(Y)" once & is dropped.
        Dim btn As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "").Trim() = want)
        If btn Is Nothing Then btn = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "").Contains(want))
        ' With no matching button, the answer stays at the head of the queue and this dialog is
        ' tried again on the next tick.
        If btn Is Nothing Then Return waited + 1
        Answers.Dequeue()
        Dialogs.Add(DialogText(dlg))
        ' クリック先でさらにモーダルが開いても Tick が止まらないよう、後から実行する
        dlg.BeginInvoke(New Action(AddressOf btn.PerformClick))
        Return 0
    End Function

    ' ダイアログのタイトルと本文（MessageBox の本文は非公開フィールド）
    Private Function DialogText(ByVal dlg As Form) As String
        ' MessageBox forms keep their body in this private field; other forms fall back to all
        ' their labels joined by spaces.
        Dim msg As FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim body As String = If(msg IsNot Nothing, CStr(msg.GetValue(dlg)), String.Join(" ", AllControls(dlg).OfType(Of Label)().Select(Function(l) l.Text)))
        ' The result reads, for example, "アップロード：アップロードが完了しました。", which is the form the upload
        ' tests compare against.
        Return dlg.Text & "：" & body
    End Function

    ''' <summary>
    ''' Depth-first: each control is yielded before its own children.
    ''' </summary>
    Public Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each cc As Control In AllControls(c)
                Yield cc
            Next
        Next
    End Function

    ''' <summary>起動と同じく frmMain を表示し、Shown の処理が終わるまで待つ</summary>
    Public Function StartMain() As frmMain
        Dim f As New frmMain
        Dim shown As Boolean = False
        ' Subscribed before Show, so the Shown event cannot fire before the flag is watched.
        AddHandler f.Shown, Sub() shown = True
        f.Show()
        Pump(Function() shown)
        Return f
    End Function

    ''' <summary>条件が満たされるまでメッセージを処理する</summary>
    Public Sub Pump(ByVal done As Func(Of Boolean))
        ' Polls for up to 60 seconds, processing messages every 10 ms so the form's handlers and
        ' RunUi's timer can run.
        Dim limit As Date = Now.AddSeconds(60)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        ' The condition is checked again, so running out of time fails the test.
        Assert.True(done(), "待ち時間切れ")
    End Sub

#End Region

#Region "非公開メンバー"

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' Found by name alone, public or not, instance or static.
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            ' Only the inner exception is rethrown, so tests see the exception the method itself
            ' raised instead of the reflection wrapper.
            Throw ex.InnerException
        End Try
    End Function

    Public Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        ' Only instance fields are searched; an unknown name makes GetField return Nothing, and
        ' the call then fails.
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target)
    End Function

#End Region

End Module
