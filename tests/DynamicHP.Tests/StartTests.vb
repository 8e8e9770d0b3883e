''' <summary>起動（frmMain_Shown）：環境の構築、初回の選択、データベースの保守、ロールバック</summary>
Public Class StartTests

    ' 起動して閉じる（answers は表示されるダイアログへの応答）
    Private Shared Sub StartOnce(ParamArray answers() As String)
        ' Answers are queued on the UI thread before StartMain, so the dialogs raised from Shown
        ' find them; the form is disposed as soon as Shown has finished.
        RunUi(Sub()
                  For Each a As String In answers
                      TestEnv.Answers.Enqueue(a)
                  Next
                  Using f = StartMain()
                  End Using
              End Sub)
    End Sub

    Private Shared Function AreasFlag() As String
        Using ds As New DataSet
            ds.ReadXml(P("dyn\areas.xml"))
            ' The first row's flag records the first-start choice: "0" after 沿線・駅 and "1" after
            ' 地域・地区, as the tests assert.
            Return ds.Tables("Areas").Rows(0)("flag").ToString
        End Using
    End Function

    <Fact>
    Public Sub FirstStartBuildsEnvironmentAndLaterStartAsksNothing()
        Reset()
        Sql("INSERT INTO 特色マスタ (ID, 種別番号, 表示順番) VALUES (1, 0, 0)")
        ' Two traits under one category; the one whose Origin_no is 99 is the one expected to be
        ' removed, leaving only 駅近.
        Sql("INSERT INTO Trait (Category_no, Syubetu, Trait_no, Trait_name, Origin_no) VALUES (1, 0, 1, ?, 1), (1, 0, 2, ?, 99)", "駅近", "孤立")
        ' HP表示 True/HP表示J False against 動的表示 False/動的表示J True, so the assertion on 動的表示 shows the
        ' start copying HP表示.
        Sql("INSERT INTO 駅名マスタ (沿線番号, 駅番号, 駅名, HP表示, HP表示J, 動的表示, 動的表示J, 表示順位) VALUES (1, 1, ?, ?, ?, ?, ?, 1)", "東京", True, False, False, True)

        StartOnce("沿線・駅", "Yes")

        ' Exactly two dialogs, one for each queued answer.
        Assert.Equal({"構成確認", "設定確認"}.Length, Dialogs.Count)
        Assert.Equal("0", AreasFlag())
        For Each d As String In {"dyn\work\p", "dyn\release\p", "dyn\work\s", "dyn\release\s"}
            Assert.True(Directory.Exists(P(d & "\settings")), d)
        Next
        Assert.True(File.Exists(P("dyn\design.xml")))
        Assert.True(File.Exists(P("dyn\settings.xml")))
        Assert.True(File.Exists(P("dyn\parts\custom_footer.txt")))
        Assert.Equal("1", File.ReadAllText(P("dyn\date\backcount")))
        ' 末端の Trait だけが消え、動的表示は HP表示 に合わせる
        Assert.Equal("駅近", String.Join(",", Query("SELECT Trait_name FROM Trait").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
        Dim eki As DataRow = Query("SELECT * FROM 駅名マスタ").Rows(0)
        Assert.Equal({True, False}, {CBool(eki("動的表示")), CBool(eki("動的表示J"))})

        ' No answers are queued this time; an unexpected dialog would still be added to Dialogs
        ' after the five-second timeout, so a count still of 2 means none appeared.
        StartOnce()
        Assert.Equal(2, Dialogs.Count)
        Assert.False(File.Exists(P("DynamicHP.log")))
    End Sub

    <Fact>
    Public Sub AreaAnswerCopiesTheAreaOverlay()
        Reset()
        StartOnce("沿線・駅", "Yes")
        ' The overlay file is placed in the areas source tree, and areas.xml is deleted so the
        ' next start asks the route/area question again.
        File.WriteAllText(P("dyn\orig\areas\dyn\orig\p\parts\area.txt"), "area")
        File.Delete(P("dyn\areas.xml"))

        StartOnce("地域・地区", "Yes")

        Assert.Equal("1", AreasFlag())
        Assert.True(File.Exists(P("dyn\work\p\parts\area.txt")))
        Assert.True(File.Exists(P("dyn\release\p\parts\area.txt")))
    End Sub

    <Fact>
    Public Sub StationSyncKeepsDynamicDisplay()
        Reset()
        StartOnce("沿線・駅", "Yes")
        Sql("INSERT INTO 駅名マスタ (沿線番号, 駅番号, 駅名, HP表示, HP表示J, 動的表示, 動的表示J, 表示順位) VALUES (1, 1, ?, ?, ?, ?, ?, 1)", "東京", True, True, False, False)
        ' With Sync set to True in stations.xml, 動的表示 must stay False even though HP表示 is True.
        File.WriteAllText(P("dyn\stations.xml"), "<NewDataSet><StationSync><Sync>True</Sync></StationSync></NewDataSet>")

        StartOnce()

        Assert.False(CBool(Query("SELECT 動的表示 FROM 駅名マスタ").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RollbackIsDroppedWhenBackcountIsSpentOrMissing()
        Reset()
        StartOnce("沿線・駅", "Yes")
        ' "0" and a missing file both drop rollback and lastupload, "1" keeps them, and every case
        ' leaves backcount at "1".
        For Each backcount As String In {"0", Nothing, "1"}
            File.WriteAllText(P("dyn\date\rollback"), "")
            File.WriteAllText(P("dyn\date\lastupload"), "2024/01/01 00:00:00")
            If backcount Is Nothing Then File.Delete(P("dyn\date\backcount")) Else File.WriteAllText(P("dyn\date\backcount"), backcount)

            StartOnce()

            Dim kept As Boolean = (backcount = "1")
            Assert.Equal(kept, File.Exists(P("dyn\date\rollback")))
            Assert.Equal(kept, File.Exists(P("dyn\date\lastupload")))
            Assert.Equal("1", File.ReadAllText(P("dyn\date\backcount")))
        Next
    End Sub

    <Fact>
    Public Sub OldVersionIsExtractedAgain()
        Reset()
        StartOnce("沿線・駅", "Yes")
        ' The version is lowered and design.xml removed, so the start must extract dyn\orig again;
        ' a restored design.xml and version "6" prove it.
        File.WriteAllText(P("dyn\orig\version"), "5")
        File.Delete(P("dyn\orig\design.xml"))

        StartOnce()

        Assert.Equal("6", File.ReadAllText(P("dyn\orig\version")))
        Assert.True(File.Exists(P("dyn\orig\design.xml")))
    End Sub

End Class
