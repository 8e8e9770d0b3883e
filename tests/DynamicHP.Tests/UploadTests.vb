Imports System.Runtime.CompilerServices

''' <summary>アップロード（btnUpload_Click）と、その CSV 行の規則</summary>
Public Class UploadTests

#Region "準備"

    ''' <summary>試験用ホスト（upload_hosts.py: 127.0.0.1 の FTP サーバと Web データベース更新ページ）</summary>
    Private NotInheritable Class Hosts
        Implements IDisposable

        ''' <summary>
        ''' Each Hosts instance gets its own temporary folder, which holds the FTP root and
        ''' http.log.
        ''' </summary>
        Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "dynhp_hosts_" & Guid.NewGuid().ToString("N"))
        Public ReadOnly FtpPort As Integer
        Public ReadOnly HttpPort As Integer
        Private ReadOnly _Proc As Diagnostics.Process

        Public Sub New(<CallerFilePath> Optional ByVal src As String = "")
            Dim script As String = Path.Combine(Path.GetDirectoryName(src), "upload_hosts.py")
            ' upload_hosts.py is found next to this source file through CallerFilePath; u and p
            ' are the login that WriteSrv writes by default.
            _Proc = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("/usr/bin/python3", """" & script & """ """ & Path.Combine(Dir, "ftp") & """ u p") With {
                                                  .UseShellExecute = False, .RedirectStandardOutput = True})
            ' The script's first output line is "ftpPort httpPort"; ReadLine blocks until it is
            ' printed, so the ports are known before any test uses them.
            Dim ports As String() = _Proc.StandardOutput.ReadLine().Split(" "c)
            FtpPort = CInt(ports(0))
            HttpPort = CInt(ports(1))
        End Sub

        ''' <summary>FTP サーバが受け取ったファイル（/ 区切り）</summary>
        Public Function Received(ByVal remote As String) As Boolean
            ' remote starts with "/", so it is appended as text: "/htdocs/img/1/101_1.jpg" maps to
            ' Dir/ftp/htdocs/img/1/101_1.jpg, which Path.Combine would instead reduce to the
            ' rooted remote path.
            Return File.Exists(Path.Combine(Dir, "ftp") & remote)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The process is stopped and awaited before its folder is deleted.
            _Proc.Kill()
            _Proc.WaitForExit()
            Directory.Delete(Dir, True)
        End Sub

    End Class

    ''' <summary>サーバ設定（frmServer が書く srv.xml の形）</summary>
    Private Sub WriteSrv(ByVal ftpSv As String, ByVal domain As String, Optional ByVal ftpPs As String = "p")
        Dim t As New dream_tools.cTEA
        ' Encrypts with the same key that FormsTests decrypts with; ts, svt, bdb, acdb and the ssl
        ' values are written unencrypted, as the srv.xml checks in FormsTests expect.
        Dim e = Function(s As String) t.EncryptString(s, "<ENCRYPTION_KEY>")
        Dim x = <NewDataSet>
                    <ftp><sv><%= e(ftpSv) %></sv><nm><%= e("u") %></nm><ps><%= e(ftpPs) %></ps><ts>30</ts></ftp>
                    <sql><sv><%= e("localhost") %></sv><nm><%= e("dbuser") %></nm><ps><%= e("dbpass") %></ps><svt></svt><bdb></bdb><cdb><%= e("cdb_x") %></cdb><acdb></acdb></sql>
                    <ssl><type>1</type><name>ssl.example.test</name></ssl>
                    <static><path><%= e("/img") %></path></static>
                    <domain><name><%= e(domain) %></name></domain>
                </NewDataSet>
        ' These values come back in the outputs: cdb_x in my_connect.php, /img as staticpath and
        ' as the FTP image folder, and the ssl name in ssl.ini.
        x.Save(P("dyn\srv.xml"))
    End Sub

    ''' <summary>物件・駅・検索セットなどのデータ（101 は公開で画像・緯度経度・接道・諸費用あり、102 は非公開）</summary>
    Private Sub Seed(ByVal edited As Date)
        For Each r In {New Object() {1, "山手線", 1}, New Object() {2, "中央線", 2}}
            ' Each array is passed whole as the ParamArray, so its three items fill the three ?
            ' marks.
            Sql("INSERT INTO 沿線マスタ VALUES (?, ?, ?)", r)
        Next
        Sql("INSERT INTO 駅名マスタ VALUES (1, 1, ?, True, True, True, True, 1)", "東京")
        Sql("INSERT INTO B_間取マスタ VALUES (2, ?, 2)", "2LDK")
        Sql("INSERT INTO 特色マスタ VALUES (7, 1, 1)")
        ' Only 101 is published; its 特色コード '01' has a 1 at zero-based position 1, which matches
        ' 特色マスタ (7, 1, 1).
        Sql("INSERT INTO B_物件 (物件分類, 物件番号, 種別, 物件名, 特色コード, 公開オプション, 編集日, HP公開) VALUES (1, 101, 1, ?, '01', 0, ?, True)", "丸の内ハウス", edited)
        Sql("INSERT INTO B_物件 (物件分類, 物件番号, 種別, 物件名, 公開オプション, 編集日, HP公開) VALUES (1, 102, 2, ?, 0, ?, False)", "新宿レジデンス", edited)
        Sql("INSERT INTO 緯度経度マスタ VALUES (1, 101, 35.6812, 139.7671, True, False, ?, '', 1)", "丸の内ハウス")
        Sql("INSERT INTO 画像マスタ VALUES (1, 101, 2, 1, True, 0, ?, '')", "外観")
        Sql("INSERT INTO B_物件接道 VALUES (101, 1, ?, '', ?, 6, 10.5)", "公道", "南")
        Sql("INSERT INTO 諸費用マスタ VALUES (101, 1, ?, 1200000)", "仲介手数料")
        Sql("INSERT INTO SearchSet VALUES (1, 1, ?, '', True, 1)", "駅近")
        Sql("INSERT INTO SearchConditions VALUES (1, 0, 6, 'toho', NULL, ?, '', '10', NULL)", "徒歩")
        ' The same image goes under B_Html\1, \3 and \kaiin\1; the full upload expects 1 and
        ' kaiin\1 on the server and never 3.
        For Each d As String In {"1", "3", "kaiin\1"}
            Directory.CreateDirectory(P("B_Html\" & d))
            File.WriteAllText(P("B_Html\" & d & "\101_1.jpg"), "jpg")
        Next
        ' 各種設定（frmSettings）が保存する設定
        For Each x As String In {"acr.xml", "links.xml", "stations.xml"}
            File.Copy(P("dyn\orig\" & x), P("dyn\" & x), True)
        Next
        ' Fills the empty adr element of the settings.xml written at first start; the address
        ' later appears as the "to" entry in inquiry.csv.
        File.WriteAllText(P("dyn\settings.xml"), File.ReadAllText(P("dyn\settings.xml")).Replace("<adr></adr>", "<adr>info@example.test</adr>"))
    End Sub

    ''' <summary>起動からアップロードボタンまで（mode: rdbFull / rdbData / rdbLocal、answers: 表示される画面への応答）</summary>
    Private Sub Upload(ByVal mode As String, ByVal prepare As Action, ParamArray answers() As String)
        ' The first-start answers are queued before StartMain; the test's own answers are queued
        ' only after prepare, so they go to the dialogs raised by the upload click.
        RunUi(Sub()
                  TestEnv.Answers.Enqueue("沿線・駅")
                  TestEnv.Answers.Enqueue("Yes")
                  Using f = StartMain()
                      prepare()
                      CType(f.Controls.Find(mode, True)(0), RadioButton).Checked = True
                      For Each a As String In answers
                          TestEnv.Answers.Enqueue(a)
                      Next
                      ' PerformClick runs the upload on the UI thread; its dialogs are answered by
                      ' RunUi's timer while it runs.
                      CType(f.Controls.Find("btnUpload", True)(0), Button).PerformClick()
                  End Using
              End Sub)
    End Sub

    Private Function Lines(ByVal file As String) As String()
        ' Every generated CSV is read from dyn\data.
        Return IO.File.ReadAllLines(P("dyn\data\" & file))
    End Function

#End Region

#Region "アップロードの各形式"

    <Fact>
    Public Sub FullUploadSendsEverythingAndUpdatesWebDatabase()
        Reset()
        Using h As New Hosts
            Upload("rdbFull", Sub()
                                  Seed(Now.AddMinutes(-5))
                                  WriteSrv("127.0.0.1:" & h.FtpPort, "127.0.0.1:" & h.HttpPort)
                                  ' The fullupload marker must be gone after a full upload.
                                  File.WriteAllText(P("dyn\fullupload"), "")
                              End Sub, "開始", "OK")

            Assert.Equal("アップロード：アップロードが完了しました。", Dialogs.Last())
            ' 公開物件だけが bukken.csv に入り、子テーブルの行も出力される
            Assert.Equal(1, Lines("bukken.csv").Length)
            ' Lines are quoted and tab separated; the first two fields are 物件分類 and 物件番号, and only
            ' published 101 appears.
            Assert.StartsWith("""1""" & vbTab & """101""", Lines("bukken.csv")(0))
            For Each csv As String In {"images.csv", "latlng.csv", "setudo.csv", "syohiyou.csv", "ensen.csv", "eki.csv", "madori.csv", "search_set.csv"}
                Assert.NotEmpty(Lines(csv))
            Next
            ' One line for each 沿線マスタ row seeded.
            Assert.Equal(2, Lines("ensen.csv").Length)
            Assert.Equal("ssl=ssl.example.test", File.ReadAllText(P("dyn\release\p\settings\ssl.ini")))
            Assert.Contains("$db_name_c = ""cdb_x"";", File.ReadAllText(P("dyn\data\my_connect.php")))
            Assert.Contains("staticpath=""/img""", File.ReadAllText(P("dyn\release\p\settings\dyn.ini")))
            Assert.Contains("""to"",""info@example.test""", File.ReadAllText(P("dyn\secure\settings\inquiry.csv")))
            ' サーバに届いたもの（B_Html\3 は送らない）
            For Each r As String In {"/htdocs/b/p/settings/dyn.ini", "/htdocs/b/p/settings/ssl.ini", "/htdocs/b/p/src/my_connect.php", "/secure/b/settings/dyn.ini",
                                     "/secure/b/import/bukken.csv", "/secure/admin_page/lib/dream.ini.php", "/htdocs/img/1/101_1.jpg", "/htdocs/img/kaiin/1/101_1.jpg"}
                Assert.True(h.Received(r), r)
            Next
            Assert.False(h.Received("/htdocs/img/3/101_1.jpg"))
            ' http.log holds the request path, so exactly one web database update request is
            ' expected.
            Assert.Equal("/b/webdb_update.php", File.ReadAllText(Path.Combine(h.Dir, "http.log")).Trim())
        End Using
        Assert.True(File.Exists(P("dyn\date\lastupload")))
        Assert.False(File.Exists(P("dyn\fullupload")))
    End Sub

    <Fact>
    Public Sub DataUploadSendsOnlyChangesSinceLastUpload()
        Reset()
        ' cutoff becomes the previous upload time: 101 and 102, edited five minutes ago, are newer
        ' than it, while 103, edited a day before it, is older.
        Dim cutoff As Date = Now.AddHours(-1)
        Using h As New Hosts
            Upload("rdbData", Sub()
                                  Seed(Now.AddMinutes(-5))
                                  WriteSrv("127.0.0.1:" & h.FtpPort, "127.0.0.1:" & h.HttpPort)
                                  Sql("INSERT INTO B_物件 (物件分類, 物件番号, 種別, 公開オプション, 編集日, HP公開) VALUES (1, 103, 1, 0, ?, True)", cutoff.AddDays(-1))
                                  Sql("INSERT INTO 物件削除履歴 VALUES (105, ?)", Now.AddMinutes(-1))
                                  File.WriteAllText(P("dyn\date\lastupload"), cutoff.ToString("yyyy/MM/dd HH:mm:ss"))
                                  File.WriteAllText(P("dyn\date\rollback"), cutoff.ToString("yyyy/MM/dd HH:mm:ss"))
                              End Sub, "開始", "OK")

            Assert.Equal("アップロード：アップロードが完了しました。", Dialogs.Last())
            ' 103 は締め日より前の編集なので出さず、非公開にした 102 と削除した 105 は削除データへ
            Assert.Equal(1, Lines("bukken.csv").Length)
            ' 102 was unpublished after the cutoff and 105 was deleted after it; the property
            ' numbers come first, then the deletion history.
            Assert.Equal({"""102""", """105"""}, Lines("bukken_del.csv"))
            For Each r As String In {"/htdocs/b/p/settings/update.ini", "/htdocs/b/s/settings/update.ini", "/htdocs/b/s/parts/updatedate.txt",
                                     "/secure/b/import/bukken.csv", "/secure/b/import/bukken_del.csv", "/htdocs/img/1/101_1.jpg"}
                Assert.True(h.Received(r), r)
            Next
            ' A data upload sends update.ini and updatedate.txt but neither dyn.ini nor anything
            ' under admin_page.
            Assert.False(h.Received("/htdocs/b/p/settings/dyn.ini"))
            Assert.False(Directory.Exists(Path.Combine(h.Dir, "ftp", "secure", "admin_page")))
        End Using
        ' A successful upload moves lastupload past the cutoff.
        Assert.True(CDate(File.ReadAllText(P("dyn\date\lastupload"))) > cutoff)
    End Sub

    <Fact>
    Public Sub LocalExportWritesExportTreeThenUpdatesWebDatabase()
        Reset()
        Using h As New Hosts
            Upload("rdbLocal", Sub()
                                   Seed(Now.AddMinutes(-5))
                                   WriteSrv("127.0.0.1:" & h.FtpPort, "127.0.0.1:" & h.HttpPort)
                               End Sub, "No", "OK", "Yes", "開始", "OK")

            Assert.Equal("Webデータベース更新：Webデータベースの更新が完了しました。", Dialogs.Last())
            ' Nothing goes to htdocs over FTP; the files are written under dyn_export instead.
            Assert.False(Directory.Exists(Path.Combine(h.Dir, "ftp", "htdocs")))
        End Using
        For Each f As String In {"htdocs\b\p\settings\dyn.ini", "htdocs\b\p\src\my_connect.php", "secure\b\settings\dyn.ini", "secure\b\import\bukken.csv", "secure\admin_page\lib\dream.ini.php"}
            Assert.True(File.Exists(P("dyn_export\" & f)), f)
        Next
        Assert.True(File.Exists(P("dyn\date\lastupload")))
    End Sub

    <Fact>
    Public Sub UploadStopsWithoutServerOrSettings()
        ' FTP サーバが止まっている：失敗を伝え、前回のアップロード日時はそのまま
        Reset()
        ' Binding port 0 yields a free port, and stopping the listener leaves nothing on it, so
        ' the FTP connection is refused.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Upload("rdbData", Sub()
                              Seed(Now.AddMinutes(-5))
                              WriteSrv("127.0.0.1:" & port, "127.0.0.1:" & port)
                              File.WriteAllText(P("dyn\date\lastupload"), "2026/01/01 00:00:00")
                          End Sub, "OK")
        Assert.Equal("アップロード：更新データのアップロードがキャンセルされたか、または失敗しました。", Dialogs.Last())
        ' After a failed upload, lastupload keeps the value written before it.
        Assert.Equal("2026/01/01 00:00:00", File.ReadAllText(P("dyn\date\lastupload")))

        ' サーバ設定が欠けている：何も作らずに中止
        Reset()
        Upload("rdbFull", Sub()
                              Seed(Now.AddMinutes(-5))
                              ' An empty password and domain make the settings incomplete, so
                              ' export stops before any CSV is written.
                              WriteSrv("127.0.0.1:21", "", ftpPs:="")
                          End Sub, "OK")
        Assert.Equal("出力中止：サーバ設定が不足しています。" & vbNewLine & "出力を中止しました。", Dialogs.Last())
        Assert.False(File.Exists(P("dyn\data\bukken.csv")))
    End Sub

#End Region

#Region "CSV 行の規則"

    <Fact>
    Public Sub CsvLinesQuoteTabSeparateAndLookUpMasterIds()
        Reset()
        ' 特色マスタ rows are (ID, 種別, 表示順番); 特選マスタ rows pick an ID by a flag that 種別 1 leaves at 0 (ID
        ' 4) and 種別 3 turns to 1 (ID 5).
        Sql("INSERT INTO 特色マスタ VALUES (7, 1, 1), (8, 1, 3), (9, 2, 1)")
        Sql("INSERT INTO 特選マスタ VALUES (4, 0, 0), (5, 1, 0)")
        ' The 備考 value has an underscore, backslash, double quote and percent sign, so all four
        ' escapes show in field 97.
        Sql("INSERT INTO B_物件 (物件分類, 物件番号, 種別, 特色コード, 特選コード, 備考, 公開オプション, 編集日, 確認予定日, HP公開) VALUES (1, 101, 1, '0101', '1', ?, 0, ?, ?, True)",
            "a_b\c""d%", New Date(2026, 3, 4, 5, 6, 7), New Date(2026, 4, 1))
        Sql("INSERT INTO B_物件 (物件分類, 物件番号, 種別, 特選コード, 公開オプション, 編集日, HP公開) VALUES (1, 201, 3, '1', 0, ?, True)", New Date(2026, 3, 4))
        Sql("INSERT INTO 緯度経度マスタ VALUES (1, 101, 35.5, 139.25, True, False, ?, ?, 1)", "名称", "駅から""3分""")
        Sql("INSERT INTO 画像マスタ VALUES (1, 101, 2, 1, True, 0, ?, ?)", "外観""南東""", "a" & vbTab & "b")
        Sql("INSERT INTO 物件削除履歴 VALUES (105, ?)", Now)

        Using f As New frmMain
            Dim con = clsDB.OpenDB(False)
            Try
                ' アップロードと同じ結合：緯度経度の無い物件は ID が空になる
                Dim dt As DataTable = clsDB.GetDataFromSql(con, "SELECT * FROM B_物件 LEFT OUTER JOIN 緯度経度マスタ ON B_物件.物件番号 = 緯度経度マスタ.物件ID ORDER BY 物件番号")
                ' The trailing CRLF is removed before splitting on tabs, so every field keeps its
                ' surrounding quotes.
                Dim b101 As String() = CStr(CallPrivate(f, "CreateBukkenLine", dt.Rows(0), con)).Replace(vbCrLf, "").Split(CChar(vbTab))
                Dim b201 As String() = CStr(CallPrivate(f, "CreateBukkenLine", dt.Rows(1), con)).Replace(vbCrLf, "").Split(CChar(vbTab))
                Assert.Equal(120, b101.Length)
                Assert.Equal("""101""", b101(1))
                ' _ and % are escaped with a backslash, the backslash becomes &yen;, and " becomes
                ' &quot;.
                Assert.Equal("""a\_b&yen;c&quot;d\%""", b101(97))
                Assert.Equal("""2026/03/04 05:06:07""", b101(110))
                ' 編集日 is written with slashes and 確認予定日 with dashes, both down to seconds.
                Assert.Equal("""2026-04-01 00:00:00""", b101(112))
                ' 特色は種別と位置（表示順番）、特選は切替フラグ（種別 3 以上は 1）から ID を引く
                Assert.Equal("""|7||8|""", b101(118))
                Assert.Equal("""|4|""", b101(119))
                Assert.Equal("""|5|""", b201(119))

                Assert.Equal("""1""" & vbTab & """101""" & vbTab & """35.5""" & vbTab & """139.25""" & vbTab & """True""" & vbTab & """False""" & vbTab & """名称""" & vbTab & """駅から&quot;3分&quot;""" & vbTab & """1""" & vbCrLf,
                             CallPrivate(f, "CreateLatLngLine", dt.Rows(0)))
                Assert.Equal("", dt.Rows(1)("ID").ToString)
                ' 画像のコメントも引用符を置き換える（タブは引用符の中にそのまま）
                Assert.Equal("""1""" & vbTab & """101""" & vbTab & """2""" & vbTab & """1""" & vbTab & """True""" & vbTab & """0""" & vbTab & """外観&quot;南東&quot;""" & vbTab & """a" & vbTab & "b""" & vbCrLf,
                             CallPrivate(f, "CreateImagesLine", clsDB.GetDataFromSql(con, "SELECT * FROM 画像マスタ")))

                Dim del As DataTable = clsDB.GetDataFromSql(con, "SELECT 物件番号 FROM B_物件 WHERE 物件番号 = 201")
                ' One quoted line per row: first the property rows, then the deletion history.
                Assert.Equal("""201""" & vbCrLf & """105""" & vbCrLf, CallPrivate(f, "CreateBukkenDelLine", del, clsDB.GetDataFromSql(con, "SELECT 物件番号 FROM 物件削除履歴")))
            Finally
                clsDB.CloseDB(con)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SearchLineTurnsConditionTypesIntoWhereClause()
        Reset()
        Sql("INSERT INTO 特色マスタ VALUES (7, 1, 1)")
        ' Only set 1 appears in the expected output; its comment's CRLF becomes <br>, and its
        ' SortNo 3 is the last field.
        Sql("INSERT INTO SearchSet VALUES (1, 1, ?, ?, True, 3)", "駅近", "一行目" & vbCrLf & "二行目")
        Sql("INSERT INTO SearchSet VALUES (2, 3, ?, '', True, 1)", "条件なし")
        ' Column order is CondID, CondType, WebName, WebName2, LocalName, TextData1, TextData2;
        ' rows sharing a CondID are OR'ed into one clause.
        For Each c In {New Object() {0, 0, "madori_no", Nothing, "間取", "-1", Nothing},
                       New Object() {1, 1, "bukken_name", Nothing, "物件名", "O'Neil", Nothing},
                       New Object() {2, 3, "direction", Nothing, "方向", "0101", Nothing},
                       New Object() {3, 5, "ken", "city", "所在地", "13", "-1"},
                       New Object() {3, 5, "ken", "city", "所在地", "14", "100"},
                       New Object() {4, 6, "toho", Nothing, "徒歩", "", "10"},
                       New Object() {5, 6, "price", Nothing, "価格", "1000", ""},
                       New Object() {6, 8, "tokusyoku_id", Nothing, "特色コード", "7", Nothing},
                       New Object() {6, 8, "tokusyoku_id", Nothing, "特色コード", "99", Nothing},
                       New Object() {7, 9, "kubun", Nothing, "区分", "A", Nothing},
                       New Object() {7, 9, "kubun", Nothing, "区分", "B", Nothing},
                       New Object() {8, 10, "keisai_ym", Nothing, "掲載年月", "2", Nothing},
                       New Object() {9, 12, "bikou", Nothing, "備考", "駅近", Nothing}}
            Sql("INSERT INTO SearchConditions (SetID, CondID, CondType, WebName, WebName2, LocalName, TextData1, TextData2) VALUES (1, ?, ?, ?, ?, ?, ?, ?)", c)
        Next

        Using f As New frmMain
            ' Traced: type 0 with -1 becomes bukken_no > 0; type 1 doubles single quotes; type 3
            ' maps 1s in '0101' to 1 and 3; type 5 checks ken, ken2, ken3 and pairs them with city
            ' when TextData2 is not -1; type 6 with "" as the lower bound starts at 1 and applies
            ' to three columns; type 8 drops ID 99, which has no master row; type 10 counts back 2
            ' years.
            Assert.Equal("""1""" & vbTab & """1""" & vbTab & """駅近""" & vbTab & """一行目<br>二行目""" & vbTab &
                         """bukken_no > 0 AND bukken_name = 'O''Neil' AND (direction = 1 OR direction = 3)" &
                         " AND ((ken = 13 OR ken2 = 13 OR ken3 = 13) OR (ken = 14 AND city = 100) OR (ken2 = 14 AND city2 = 100) OR (ken3 = 14 AND city3 = 100))" &
                         " AND ((toho >= 1 AND toho <= 10) OR (toho2 >= 1 AND toho2 <= 10) OR (toho3 >= 1 AND toho3 <= 10)) AND price >= 1000" &
                         " AND tokusyoku_id LIKE '%|7|%' AND (kubun = 'A' OR kubun = 'B')" &
                         " AND keisai_ym >= DATE_FORMAT(CAST(DATE_ADD(NOW(),INTERVAL -2 YEAR) AS CHAR), '%Y/%m') AND bikou LIKE '%駅近%'""" & vbTab & """True""" & vbTab & """3""" & vbCrLf,
                         CallPrivate(f, "CreateSearchLine"))
        End Using
    End Sub

#End Region

End Class
