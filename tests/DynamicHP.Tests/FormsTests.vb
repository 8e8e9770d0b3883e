''' <summary>各種設定・サーバ設定・URL確認（frmSettings, frmServer, frmURL）</summary>
Public Class FormsTests

    ''' <summary>
    ''' Key passed to cTEA.DecryptString when srv.xml is read back at the end of
    ''' ServerSaveEncryptsAndUploadReadsIt; those decrypt assertions only pass if frmServer
    ''' encrypted with the same key.
    ''' </summary>
    Private Const Key As String = "<ENCRYPTION_KEY>"

    ' 新しいインストールで起動する（初回の 沿線・駅 → Yes に応答）
    Private Function StartFresh() As frmMain
        ' Reset also empties Answers and Dialogs, so the two answers queued next are the only ones
        ' available to the first-start dialogs: the route/station choice first, then the
        ' confirmation.
        TestEnv.Reset()
        Answers.Enqueue("沿線・駅")
        Answers.Enqueue("Yes")
        Return StartMain()
    End Function

    Private Function Ctl(ByVal f As Form, ByVal name As String) As Control
        ' Find with searchAll True looks inside nested containers as well; Single throws when the
        ' name matches no control or more than one, so a renamed or duplicated control fails here
        ' instead of the wrong box being edited.
        Return f.Controls.Find(name, True).Single()
    End Function

    ' サーバ設定の全項目を入力して保存する（ftp ps だけは引数）
    Private Sub SaveServer(ByVal ftpPs As String)
        Using f As New frmServer
            f.cLog = New clsLog("DynamicHP.log", False)
            f.InitSet()
            For Each n As String In {"ftp_sv", "ftp_nm", "sql_sv", "sql_nm", "sql_ps", "sql_svt", "sql_bdb", "sql_cdb", "sql_acdb", "ssl_name", "static_path", "domain_name"}
                Ctl(f, n).Text = If(n.EndsWith("_sv") Or n = "domain_name", "127.0.0.1", n)
            Next
            ' ftp_ps is the one field left to the caller; passing "" leaves the settings
            ' incomplete, which is how the first test gets the upload refused.
            Ctl(f, "ftp_ps").Text = ftpPs
            Ctl(f, "ftp_ts").Text = "30"
            ' The checked ssl_type box is expected in srv.xml as "1" in the first column of the
            ' ssl table.
            CType(Ctl(f, "ssl_type"), CheckBox).Checked = True
            f.AllSave()
        End Using
    End Sub

    <Fact>
    Public Sub ServerSaveEncryptsAndUploadReadsIt()
        ' The form flow runs on RunUi's STA thread; the srv.xml assertions after it run on the
        ' test thread only once that thread has ended and any exception it hit has been rethrown.
        TestEnv.RunUi(Sub()
                          Using m = StartFresh()
                              ' The marker is created only so the next assertion can show that
                              ' saving incomplete settings leaves it gone.
                              File.WriteAllText(P("dyn\orig\srv_check"), "")

                              ' 項目が空欄のままではアップロードが止まる
                              SaveServer("")
                              Assert.False(File.Exists(P("dyn\orig\srv_check")))
                              ' OK is queued before the click so RunUi's timer can press it on the
                              ' warning; otherwise the warning stays open about five seconds
                              ' before being closed as unanswered.
                              Answers.Enqueue("OK")
                              ' btnUpload_Click is private, so it is called through reflection
                              ' with the main form as sender.
                              CallPrivate(m, "btnUpload_Click", m, EventArgs.Empty)
                              Assert.Contains(Dialogs, Function(d) d.Contains("サーバ設定が不足しています"))

                              SaveServer("secret")
                              ' A new frmServer that loads from disk proves the round trip:
                              ' InitSet must give back the decrypted password, the domain and the
                              ' checkbox state.
                              Using f As New frmServer
                                  f.InitSet()
                                  Assert.Equal("secret", Ctl(f, "ftp_ps").Text)
                                  Assert.Equal("127.0.0.1", Ctl(f, "domain_name").Text)
                                  Assert.True(CType(Ctl(f, "ssl_type"), CheckBox).Checked)
                              End Using
                          End Using
                      End Sub)
        Dim ds As New DataSet
        ds.ReadXml(P("dyn\srv.xml"))
        Dim enc As New dream_tools.cTEA
        ' ps must be stored differently from the plain text yet decrypt to it with Key; ts, ssl
        ' name and the ssl flag are compared as stored, while static/path is decrypted.
        Assert.NotEqual("secret", ds.Tables("ftp").Rows(0)("ps").ToString)
        Assert.Equal("secret", enc.DecryptString(ds.Tables("ftp").Rows(0)("ps").ToString, Key))
        Assert.Equal("static_path", enc.DecryptString(ds.Tables("static").Rows(0)("path").ToString, Key))
        Assert.Equal("30", ds.Tables("ftp").Rows(0)("ts").ToString)
        Assert.Equal("1", ds.Tables("ssl").Rows(0)(0).ToString)
        Assert.Equal("ssl_name", ds.Tables("ssl").Rows(0)("name").ToString)
    End Sub

    <Fact>
    Public Sub SettingsSaveWritesXmlAndRenamesSearchSet()
        TestEnv.RunUi(Sub()
                          Using m = StartFresh()
                              ' SetID 7 is expected to be the first entry of lstSearchSet, which
                              ' the edit step below selects by index 0.
                              Sql("INSERT INTO SearchSet (SetID, Syubetu, SetName, SetComment, ShowHP, SortNo) VALUES (?, ?, ?, ?, ?, ?)", 7, 0, "旧名", "旧説明", True, 1)
                              Using f As New frmSettings
                                  f.cLog = New clsLog("DynamicHP.log", False)
                                  f.Show()
                                  Ctl(f, "settings_RegTemp_re-subject").Text = "件名テスト"
                                  Ctl(f, "links_TopSMF_link").Text = "http://127.0.0.1/s/"
                                  ' Control names follow file_table_column:
                                  ' stations_StationSync_Sync is saved to stations.xml, table
                                  ' StationSync, column Sync, as the assertions after RunUi read
                                  ' it back.
                                  CType(Ctl(f, "stations_StationSync_Sync"), CheckBox).Checked = True
                                  f.AllSave()

                                  ' 名称を空欄にすると断られ、入れ直すと SearchSet が変わる
                                  CType(Ctl(f, "lstSearchSet"), ListBox).SelectedIndex = 0
                                  Answers.Enqueue("OK")
                                  ' The comment dialog gets "" first, which raises the blank-name
                                  ' warning answered by the queued OK, and then "新名", which is
                                  ' accepted; both happen within the single click below.
                                  AnswerSearchComment({"", "新名"})
                                  CallPrivate(f, "btnSearchEdit_Click", f, EventArgs.Empty)
                                  Assert.Contains(Dialogs, Function(d) d.Contains("検索条件名が空欄です"))
                              End Using
                              ' A second settings form reloads from the files and the database, so
                              ' these checks show what was persisted, not the first form's
                              ' in-memory state.
                              Using f As New frmSettings
                                  f.InitSet()
                                  Assert.Equal("件名テスト", Ctl(f, "settings_RegTemp_re-subject").Text)
                                  Assert.Equal("新名", CType(Ctl(f, "lstSearchSet"), ListBox).Items(0))
                              End Using
                          End Using
                      End Sub)
        Dim ds As New DataSet
        ds.ReadXml(P("dyn\settings.xml"))
        Assert.Equal("件名テスト", ds.Tables("RegTemp").Rows(0)("re-subject").ToString)
        ds = New DataSet
        ds.ReadXml(P("dyn\links.xml"))
        Assert.Equal("http://127.0.0.1/s/", ds.Tables("TopSMF").Rows(0)("link").ToString)
        ds = New DataSet
        ds.ReadXml(P("dyn\stations.xml"))
        Assert.Equal("True", ds.Tables("StationSync").Rows(0)("Sync").ToString)
        ' acr.xml is never edited here but must still be written by AllSave.
        Assert.True(File.Exists(P("dyn\acr.xml")))
        Dim r = Query("SELECT SetName, SetComment FROM SearchSet WHERE SetID = 7").Rows(0)
        Assert.Equal("新名", r("SetName").ToString)
        ' Only txtSetName was filled in the dialog, so SetComment keeps its earlier value.
        Assert.Equal("旧説明", r("SetComment").ToString)
    End Sub

    <Fact>
    Public Sub UrlShowsWhatTheStartConverted()
        ' Filled on the UI thread and compared after RunUi returns, on the test thread.
        Dim shown As String = ""
        TestEnv.RunUi(Sub()
                          Using m = StartFresh()
                              SaveServer("secret")
                              Using f As New frmSettings
                                  f.cLog = New clsLog("DynamicHP.log", False)
                                  f.InitSet()
                                  f.AllSave()
                              End Using
                          End Using
                          ' 再起動で dyn_srv.ini が書かれ、URL確認がそれを表示する
                          Using m = StartMain()
                              Using f As New frmURL
                                  f.Show()
                                  shown = Ctl(f, "txtDomain").Text & "|" & Ctl(f, "txtPcDetail").Text
                              End Using
                          End Using
                      End Sub)
        Assert.Equal("127.0.0.1|http://127.0.0.1/b/p/detail.php?bn=", shown)
    End Sub

    ' frmSearchComment が開いたら、names の順に名称を入れて 適用 を押す（一回ごとに次の名称）
    Private Sub AnswerSearchComment(ByVal names As String())
        ' A WinForms timer ticks on the thread that created it, so the ticks run inside the modal
        ' loop of frmSearchComment and can touch its controls directly.
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
        Dim i As Integer = 0
        ' PerformClick can open a nested modal loop, such as the blank-name warning, in which this
        ' timer ticks again on the same thread; busy makes those ticks return without doing
        ' anything.
        Dim busy As Boolean = False
        AddHandler tm.Tick, Sub()
                                Dim dlg = Application.OpenForms.OfType(Of frmSearchComment)().FirstOrDefault(Function(x) x.Visible)
                                If busy OrElse dlg Is Nothing OrElse i >= names.Length Then Return
                                busy = True
                                Ctl(dlg, "txtSetName").Text = names(i)
                                i += 1
                                ' The timer stops once the last name has been handed out, so later
                                ' dialogs of this type are left alone.
                                If i = names.Length Then tm.Stop()
                                ' Focus is moved off txtSetName before the click, so Leave and
                                ' Validating handlers on the text box run before the button's
                                ' click handler.
                                Ctl(dlg, "btnAccept").Select()
                                CType(Ctl(dlg, "btnAccept"), Button).PerformClick()
                                busy = False
                            End Sub
        tm.Start()
    End Sub

End Class
