Imports System.Reflection

''' <summary>デザイン画面（frmDesign）：表示、項目の選択、プレビュー、保存、戻す、初期化、分割方向と状態の保存</summary>
Public Class DesignTests

#Region "共通"

    ' 初回起動を済ませたメイン画面の上でデザイン画面を開き（Load → InitSet）、body を実行して閉じる
    Private Shared Sub WithDesign(ByVal body As Action(Of frmDesign), Optional ByVal fresh As Boolean = True)
        ' With fresh False the files from the previous call are kept, so a later opening sees what
        ' the last one saved. OrientationToggleAndWindowStateAreKeptAfterClose relies on this.
        If fresh Then Reset()
        RunUi(Sub()
                  ' Answers is a queue, so these two answers are used in this order by the
                  ' first-start prompts of the main window.
                  If fresh Then TestEnv.Answers.Enqueue("沿線・駅") : TestEnv.Answers.Enqueue("Yes")
                  Using m = StartMain()
                      ' Errors go to DynamicHP.log, and NoErrors fails the test whenever that file
                      ' exists. Any logged error therefore fails the test even if no assertion in
                      ' body does.
                      Using d As New frmDesign With {.cLog = New clsLog("DynamicHP.log", False)}
                          Dim shown As Boolean = False
                          ' The handler is attached before Show so the Shown event cannot be
                          ' missed. Pump then holds body back until the form has been shown.
                          AddHandler d.Shown, Sub() shown = True
                          d.Show(m)
                          Pump(Function() shown)
                          body(d)
                          ' Closing inside the Using runs the form's close handling before
                          ' disposal. The state that is checked later in design_state.xml is read
                          ' only after this.
                          d.Close()
                      End Using
                  End Using
              End Sub)
    End Sub

    ' タブを選ぶ（SelectedIndexChanged → PreviewSet）
    Private Shared Sub SelectTab(ByVal d As frmDesign, ByVal name As String)
        ' Setting SelectedTab raises SelectedIndexChanged only when the tab actually changes. That
        ' is why the loop in OpenFillsEveryTab skips the tab that is already selected. DoEvents
        ' lets the preview work run before the caller reads files.
        d.tcSettings.SelectedTab = d.tcSettings.TabPages(name)
        Application.DoEvents()
    End Sub

    ' グリッドの項目セルでドロップダウンから item を選び、別のセルへ移る（CellValidating）
    Private Shared Sub ChooseItem(ByVal grd As DataGridView, ByVal col As Integer, ByVal row As Integer, ByVal item As String)
        ' Focus is needed before BeginEdit so the grid creates the combo editing control that the
        ' next line casts.
        grd.Focus()
        grd.CurrentCell = grd(col, row)
        grd.BeginEdit(True)
        Dim cbo = DirectCast(grd.EditingControl, DataGridViewComboBoxEditingControl)
        cbo.SelectedItem = item
        grd.NotifyCurrentCellDirty(True)
        ' The grid moves to column 0 of a different row, so the current cell always changes and
        ' the edit ends through validation. For example, row 0 goes to (0,1) and row 1 goes to
        ' (0,0), even when col itself is 0 or 1.
        grd.CurrentCell = grd(0, If(row = 0, 1, 0))
        Application.DoEvents()
    End Sub

    ' ImageControl（ImageControlS も）：画像クリックで選んだファイルが作業フォルダの同名ファイルになった後の再描画
    ' （ファイル選択ダイアログは Mono ではテストのスレッドから応答できないため、選択後のコピーをここで行う）
    Private Shared Function PickImage(ByVal ic As ImageControl, ByVal picked As String, ByVal folder As String) As String
        ' The picked file overwrites the work image of the same name. reDraw is non-public, so it
        ' is reached by reflection, and the returned ImageLocation shows which file the picture
        ' box ended up loading.
        File.Copy(picked, P(folder & "\" & ic.ImageName), True)
        GetType(ImageControl).GetMethod("reDraw", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ic, Nothing)
        Return ic.picImage.ImageLocation
    End Function

    Private Shared Function Text(ByVal relative As String) As String
        Return File.ReadAllText(P(relative))
    End Function

    ''' <summary>
    ''' Calls the private event handler by name, with the form as sender and empty arguments, then
    ''' pumps messages so that follow-up work finishes.
    ''' </summary>
    Private Shared Sub Click(ByVal d As frmDesign, ByVal handler As String)
        CallPrivate(d, handler, d, EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ' エラーのログもエラーのダイアログも無いこと
    Private Shared Sub NoErrors()
        ' When the log exists, its text becomes the failure message, so the logged error appears
        ' in the test output.
        Assert.False(File.Exists(P("DynamicHP.log")), If(File.Exists(P("DynamicHP.log")), Text("DynamicHP.log"), ""))
        ' The reset test expects such a 【応答なし】 entry last, so this check is left out of that test.
        Assert.DoesNotContain(TestEnv.Dialogs, Function(s) s.StartsWith("【応答なし】"))
    End Sub

#End Region

    <Fact>
    Public Sub OpenFillsEveryTabAndEachTabWritesItsPreview()
        Dim written As New List(Of String)
        WithDesign(Sub(d)
                       ' These are the first five type radio labels as they appear after InitSet.
                       Assert.Equal({"戸建て", "マンション", "土地", "建物全部", "建物一部"}, {d.rdbItemSyubetu1.Text, d.rdbItemSyubetuDet2.Text, d.rdbItemSyubetuS3.Text, d.rdbItemSyubetuDetS4.Text, d.rdbLoan5.Text})
                       Assert.Equal("333333", d.ccMenuBack.txtColor.Text)
                       Assert.Equal("特色", d.cmbUnderText.Text)
                       ' Each grid's row count after loading: 4, 4, 20, 4 and 30.
                       Assert.Equal({4, 4, 20, 4, 30}, {d.grdListHead.Rows.Count, d.grdDetailItem.Rows.Count, d.grdDetailBottom.Rows.Count, d.grdListItemSMF.Rows.Count, d.grdDetailItemSMF.Rows.Count})
                       ' Every tab except the one already selected is visited once, so each tab's
                       ' change handler writes its own preview file.
                       For Each page As TabPage In d.tcSettings.TabPages
                           If page Is d.tcSettings.SelectedTab Then Continue For
                           SelectTab(d, page.Name)
                       Next
                   End Sub)
        NoErrors()
        ' All 14 generated work files are checked, and none may still hold an unfilled [[ %
        ' placeholder.
        For Each f As String In {"p\head.html", "p\ensen.html", "p\search.html", "p\list.html", "p\detail.html", "p\detgroup.html", "p\theme.html",
                                 "p\pc_list.html", "p\pc_detail.html", "s\smf_list.html", "s\smf_det.html", "p\css\common.css", "p\css\list.css", "p\css\detail.css"}
            Assert.DoesNotContain("[[ %", Text("dyn\work\" & f))
        Next
        ' With the default setup, the list preview marks the 西暦築年月 header item in blue.
        Assert.Contains("<span style=""color: blue;"">西暦築年月</span>", Text("dyn\work\p\pc_list.html"))
    End Sub

    <Fact>
    Public Sub ChosenItemIsCopiedToTheNameOnlyWhileSyncIsOn()
        WithDesign(Sub(d)
                       SelectTab(d, "tabListItemsSMF")
                       Assert.True(d.chkSyncHead3.Checked)
                       ' With chkSyncHead3 on, choosing 種目 in column 3 also writes it into the
                       ' name column 2 of the same row.
                       ChooseItem(d.grdListItemSMF, 3, 1, "種目")
                       Assert.Equal({"種目", "種目"}, {d.grdListItemSMF(2, 1).Value.ToString, d.grdListItemSMF(3, 1).Value.ToString})
                       ' 一覧に無い文字の入力は取り消され、セルにも見出しにも残らない
                       d.grdListItemSMF.CurrentCell = d.grdListItemSMF(3, 1)
                       d.grdListItemSMF.BeginEdit(True)
                       d.grdListItemSMF.EditingControl.Text = "一覧に無い項目"
                       d.grdListItemSMF.NotifyCurrentCellDirty(True)
                       ' EndEdit returns False because validation rejects text that is not in the
                       ' list. CancelEdit then drops that text, so both cells keep 種目.
                       Assert.False(d.grdListItemSMF.EndEdit())
                       d.grdListItemSMF.CancelEdit()
                       Assert.Equal({"種目", "種目"}, {d.grdListItemSMF(2, 1).Value.ToString, d.grdListItemSMF(3, 1).Value.ToString})
                       ' With sync off, only the item column changes, giving 種目 and 価格.
                       d.chkSyncHead3.Checked = False
                       ChooseItem(d.grdListItemSMF, 3, 1, "価格")
                       Assert.Equal({"種目", "価格"}, {d.grdListItemSMF(2, 1).Value.ToString, d.grdListItemSMF(3, 1).Value.ToString})

                       ' 詳細下部と一覧（見出しグリッドへ同期）も同じ選び方
                       SelectTab(d, "tabDetailItems")
                       ChooseItem(d.grdDetailBottom, 3, 0, "学区")
                       Assert.Equal("学区", d.grdDetailBottom(2, 0).Value.ToString)
                       SelectTab(d, "tabListItems")
                       ' An item chosen in the list grid appears in column 4 of the separate
                       ' header grid, so the sync also reaches across grids.
                       ChooseItem(d.grdListItem, 4, 0, "間取詳細")
                       Assert.Equal("間取詳細", d.grdListHead(4, 0).Value.ToString)

                       ' The reload rewrites the preview, so pc_list.html then contains the newly
                       ' chosen 間取詳細 in a blue span.
                       Click(d, "btnReload_Click")
                   End Sub)
        NoErrors()
        Assert.Contains("<span style=""color: blue;"">間取詳細</span>", Text("dyn\work\p\pc_list.html"))
    End Sub

    <Fact>
    Public Sub PreviewUpdateAndTypeSwitchRewriteThePreview()
        WithDesign(Sub(d)
                       ' The color and font changes reach common.css only after the reload below.
                       d.ccMenuBack.txtColor.Text = "0000FF"
                       d.nmcAllFont.Value = 20
                       Click(d, "btnReload_Click")
                       ' The asserted CSS pairs the flat color with a gradient that starts at
                       ' #4444FF.
                       Assert.Contains("background: #0000FF; background: linear-gradient(#4444FF, #0000FF);", Text("dyn\work\p\css\common.css"))
                       Assert.Contains("font-size: 20px", Text("dyn\work\p\css\common.css"))

                       SelectTab(d, "tabListItems")
                       ' No reload follows the type switch, so checking the radio must rewrite the
                       ' list preview by itself.
                       d.rdbItemSyubetu4.Checked = True
                       Assert.Contains("年間収入", Text("dyn\work\p\pc_list.html"))
                       SelectTab(d, "tabDetailItemsSMF")
                       d.rdbItemSyubetuDetS2.Checked = True
                       Assert.Contains("バルコニ面積", Text("dyn\work\s\smf_det.html"))
                   End Sub)
        NoErrors()
    End Sub

    <Fact>
    Public Sub DetailTypeSwitchGivesAllFiveItemColumnsTheNewList()
        WithDesign(Sub(d)
                       SelectTab(d, "tabDetailItems")
                       d.rdbItemSyubetuDet3.Checked = True
                       ' arrDetItem is an array of ArrayLists, and index 2 matches the third
                       ' detail type radio checked above.
                       Dim lists = DirectCast(GetPrivate(d, "arrDetItem"), ArrayList())
                       For i As Integer = 0 To 4
                           ' Assert.Same checks reference identity, so all five columns must share
                           ' one list object, not copies of it.
                           Assert.Same(lists(2), DirectCast(d.grdDetailItem.Columns(i), DataGridViewComboBoxColumn).DataSource)
                       Next
                   End Sub)
        NoErrors()
    End Sub

    <Fact>
    Public Sub SaveWritesDesignCssGridsPartsImagesAndFullUpload()
        ' A 40 by 10 PNG is written before the form opens; it serves as the picked image for both
        ' header image boxes.
        Dim img As String = P("picked.png")
        Using bmp As New Drawing.Bitmap(40, 10)
            bmp.Save(img, Drawing.Imaging.ImageFormat.Png)
        End Using
        WithDesign(Sub(d)
                       d.ccMenuBack.txtColor.Text = "0000FF"
                       Assert.EndsWith("dyn\work\p\images\logo_low_n.png", PickImage(d.icHeader, img, "dyn\work\p\images"))
                       Assert.EndsWith("dyn\work\s\images\search-img.png", PickImage(d.icSmfHead, img, "dyn\work\s\images"))
                       SelectTab(d, "tabDetailItemsSMF")
                       ' One choice in the SMF detail grid is checked below in two parts files:
                       ' det_info0 and the PC detail_bottom0, where the value carries a Bk prefix.
                       ChooseItem(d.grdDetailItemSMF, 1, 0, "物件番号")
                       Click(d, "btnSave_Click")
                   End Sub)
        NoErrors()
        Assert.Contains("<backcolor>0000FF</backcolor>", Text("dyn\design.xml"))
        Assert.Contains("#0000FF", Text("dyn\work\p\css\common.css"))
        ' Saving writes one XML file for each of the eight grids.
        For Each x As String In {"ListHead", "ListItem", "DetailHead", "DetailItem", "DetailBottom", "TitleAnother", "ListItemSMF", "DetailItemSMF"}
            Assert.True(File.Exists(P("dyn\" & x & ".xml")), x)
        Next
        ' Six base names, each with suffixes 0 to 4, so 30 parts files in all.
        For i As Integer = 0 To 4
            For Each f As String In {"p\parts\eki_info_head", "p\parts\eki_info", "p\parts\detail_top", "p\parts\detail_bottom", "s\parts\eki_info", "s\parts\det_info"}
                Assert.True(File.Exists(P("dyn\work\" & f & i & ".txt")), f & i)
            Next
        Next
        Assert.Contains("<tr><th>物件番号</th><td class=""values"">[[ %物件番号% ]]</td></tr>", Text("dyn\work\s\parts\det_info0.txt"))
        Assert.Contains("<td colspan=""3"">Bk[[ %物件番号% ]]</td>", Text("dyn\work\p\parts\detail_bottom0.txt"))
        ' Saving copies the picked images byte for byte from work into release.
        Assert.Equal(File.ReadAllBytes(img), File.ReadAllBytes(P("dyn\release\p\images\logo_low_n.png")))
        Assert.Equal(File.ReadAllBytes(img), File.ReadAllBytes(P("dyn\release\s\images\search-img.png")))
        ' 全件アップフラグは閉じてあり、後から書き換えられる
        File.Open(P("dyn\fullupload"), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    <Fact>
    Public Sub UnreadablePickGoesBackToTheReleaseImageAndStoppedAnimationStillPaints()
        ' The file has an .ico name but holds plain text, so drawing it must fail.
        File.WriteAllText(P("bad.ico"), "not an image")
        WithDesign(Sub(d)
                       ' 起動の直後から、どの画像ボックスにも戻し元（release）の同名ファイルがある
                       For Each ic As ImageControl In AllControls(d).OfType(Of ImageControl)()
                           For Each f As String In {ic.ImageName, ic.AnimeGif}
                               If f <> "" Then Assert.True(File.Exists(P("dyn\release\" & If(TypeOf ic Is ImageControlS, "s", "p") & "\images\" & f)), ic.Name & " " & f)
                           Next
                       Next
                       ' This OK answers the 描画エラー dialog that the bad file raises.
                       TestEnv.Answers.Enqueue("OK")
                       PickImage(d.icFavicon, P("bad.ico"), "dyn\work\p\images")
                       ' After the failed draw, the work favicon has been replaced by the release
                       ' copy.
                       Assert.Equal(File.ReadAllBytes(P("dyn\release\p\images\favicon.ico")), File.ReadAllBytes(P("dyn\work\p\images\favicon.ico")))
                       Assert.StartsWith("描画エラー：", TestEnv.Dialogs.Last())
                       ' アニメ GIF も同じ（クリックと同じく、止めてからコピーして再描画）
                       TestEnv.Answers.Enqueue("OK")
                       d.icSearchAnime.StopAnime()
                       File.Copy(P("bad.ico"), P("dyn\work\p\images\loading3.gif"), True)
                       CallPrivate(d.icSearchAnime, "reDraw")
                       Assert.Equal(File.ReadAllBytes(P("dyn\release\p\images\loading3.gif")), File.ReadAllBytes(P("dyn\work\p\images\loading3.gif")))

                       ' 初期化と同じく止めたアニメーションも、再開までの間に描画できる
                       d.icImgAnime.StopAnime()
                       ' Drawing the stopped animation into a bitmap must not throw before
                       ' StartAnime restarts it.
                       Using bmp As New Drawing.Bitmap(50, 50)
                           d.icImgAnime.picImage.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, 50, 50))
                       End Using
                       d.icImgAnime.StartAnime()
                   End Sub)
        NoErrors()
    End Sub

    <Fact>
    Public Sub RevertRestoresTheLastSave()
        WithDesign(Sub(d)
                       ' The grid cell and the title are set before saving, so they form the state
                       ' that the revert must restore.
                       Dim head As DataTable = DirectCast(GetPrivate(d, "DsListHead"), DataSet).Tables(0)
                       head.Rows(0)(0) = "写真"
                       d.txtTitle03.Text = "おすすめ"
                       Click(d, "btnSave_Click")

                       ' Four kinds of change follow the save: grid data, text, color and type
                       ' radio.
                       head.Rows(0)(0) = "XXX"
                       d.txtTitle03.Text = "YYY"
                       d.ccMenuBack.txtColor.Text = "0000FF"
                       d.rdbItemSyubetu3.Checked = True
                       Click(d, "btnReturn_Click")

                       ' DsListHead is fetched again instead of reusing head, so the check also
                       ' holds if the revert replaces the DataSet.
                       Assert.Equal("写真", DirectCast(GetPrivate(d, "DsListHead"), DataSet).Tables(0).Rows(0)(0).ToString)
                       Assert.Equal("おすすめ", d.txtTitle03.Text)
                       Assert.Equal("333333", d.ccMenuBack.txtColor.Text)
                       ' The type radio checked after the save stays checked through the revert,
                       ' unlike the other three values.
                       Assert.True(d.rdbItemSyubetu3.Checked)
                   End Sub)
        NoErrors()
    End Sub

    <Fact>
    Public Sub ResetFromTheMainWindowRestoresTemplatesAndReopens()
        Reset()
        RunUi(Sub()
                  TestEnv.Answers.Enqueue("沿線・駅") : TestEnv.Answers.Enqueue("Yes")
                  Using m = StartMain()
                      ' The design color and fixedkey.csv are changed directly on disk, so the
                      ' later assertions show that the reset restored both files.
                      File.WriteAllText(P("dyn\design.xml"), Text("dyn\design.xml").Replace("<backcolor>333333</backcolor>", "<backcolor>0000FF</backcolor>"))
                      File.WriteAllText(P("dyn\work\p\settings\fixedkey.csv"), "x")
                      ' デザイン → 初期化 → 確認 2 回 → 再表示 → 沿線・駅 → 確認 → 開き直した画面は応答なしで閉じる
                      For Each a As String In {"初期化", "Yes", "Yes", "OK", "沿線・駅", "Yes"}
                          TestEnv.Answers.Enqueue(a)
                      Next
                      ' The design screen is opened through the main window's own handler, so the
                      ' queued answers drive the reset and the reopened screen.
                      CallPrivate(m, "btnDesign_Click", m, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.False(File.Exists(P("DynamicHP.log")))
        Assert.StartsWith("【応答なし】デザイン設定：", TestEnv.Dialogs.Last())
        ' After the reset, design.xml no longer has the color written into it above.
        Assert.DoesNotContain("0000FF", Text("dyn\design.xml"))
        ' After the reset, the work fixedkey.csv again matches the copy under orig.
        Assert.Equal(Text("dyn\orig\p\settings\fixedkey.csv"), Text("dyn\work\p\settings\fixedkey.csv"))
        Assert.True(File.Exists(P("dyn\areas.xml")))
        ' 開き直しで保存（AllSave）が走る
        Assert.True(File.Exists(P("dyn\ListHead.xml")))
        Assert.True(File.Exists(P("dyn\fullupload")))
    End Sub

    <Fact>
    Public Sub OrientationToggleAndWindowStateAreKeptAfterClose()
        WithDesign(Sub(d)
                       ' A fresh setup starts with a horizontal split, and one click toggles it to
                       ' vertical.
                       Assert.Equal(Orientation.Horizontal, d.SplitContainer1.Orientation)
                       Click(d, "picOrientation_Click")
                       Assert.Equal(Orientation.Vertical, d.SplitContainer1.Orientation)
                       d.chkSyncHead4.Checked = False
                   End Sub)
        Using ds As New DataSet
            ds.ReadXml(P("dyn\design_state.xml"))
            Dim row As DataRow = ds.Tables("DesignState").Rows(0)
            ' Read after the form has closed, the state file records the toggled orientation, the
            ' cleared SMF detail sync and the sync that is still on.
            Assert.Equal({"False", "False", "True"}, {row("orientation").ToString, row("headsync_det_smf").ToString, row("headsync").ToString})
            Assert.Equal("808", row("window_width").ToString)
        End Using
        ' fresh:=False skips Reset, so the second opening must restore the vertical split and the
        ' unchecked box from the saved state.
        WithDesign(Sub(d)
                       Assert.Equal(Orientation.Vertical, d.SplitContainer1.Orientation)
                       Assert.False(d.chkSyncHead4.Checked)
                   End Sub, fresh:=False)
        NoErrors()
    End Sub

End Class
