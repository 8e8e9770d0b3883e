' Saves the design editor's settings and reloads it. AllSave fills CSS templates from dyn\css with
' control values and writes them to dyn\work\p\css, then copies the same values into the
' DsDesignSet tables, runs fSave11 to fSave14, and writes design.xml. After that it copies the
' work images to release and leaves a fullupload marker file. CssSet also reads column widths from
' row 3 of DsListHead and DsDetailHead, so those sets must be loaded before a save.
' btnReturn_Click does the reverse: it empties the per-list datasets, records the sync check boxes
' in DsDesignState and reloads through frmSet. While the form is hidden it keeps Loading True and
' keeps the radio selections aside.
Imports System.IO
Imports System.Xml

Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

#Region "css生成"
    ''' <summary>css群を生成するメソッドです</summary>
    ''' <remarks></remarks>
    Private Sub CssSet()
        ' CssStr is reused for each template in turn: read the template from dyn\css, replace its
        ' placeholders, then write the result under dyn\work\p\css. The templates are never
        ' overwritten, so every save starts again from clean placeholders. Each placeholder must
        ' match the template text exactly, including the "[[ " and " ]]" spaces, or it is left in
        ' the output unchanged.
        Dim CssStr As String = ""

        Try
            'common.css関係の処理
            CssStr = cEnc.FileRead(gPath & "dyn\css\common.css", False)

            'テンプレート内の置換処理
            CssStr = Replace(CssStr, "[[ %hmback% ]]", ccMenuBack.txtColor.Text)
            ' The "2" placeholder gets a value that SubColor derives from the same menu colour
            ' text, so one control drives two entries in the template.
            CssStr = Replace(CssStr, "[[ %hmback2% ]]", SubColor(ccMenuBack.txtColor.Text))

            CssStr = Replace(CssStr, "[[ %hmfont% ]]", ccMenuFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %acfont% ]]", ccAccount.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %actfont% ]]", ccActFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %nextfont% ]]", ccNextFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %fontcolor% ]]", ccAllFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %fonttype% ]]", txtAllFont.Text)
            ' The NumericUpDown Decimal is written as plain text with no unit appended here.
            CssStr = Replace(CssStr, "[[ %fontsize% ]]", nmcAllFont.Value.ToString)
            CssStr = Replace(CssStr, "[[ %unback% ]]", ccHeadUnder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %unback2% ]]", SubColor(ccHeadUnder.txtColor.Text))
            CssStr = Replace(CssStr, "[[ %consborder% ]]", ccSimpleBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %pricecolor% ]]", ccPriceFont.txtColor.Text)

            CssStr = Replace(CssStr, "[[ %otherborder% ]]", ccOtherBorder.txtColor.Text)

            ' Output goes to the work folder, not release; the CSS is written before
            ' ReflectSettings, so a failure later in AllSave can leave new CSS next to an old
            ' design.xml.
            cEnc.FileWrite(gPath & "dyn\work\p\css\common.css", CssStr, False)

            '区切り線用cssの処理
            CssStr = cEnc.FileRead(gPath & "dyn\css\line.css", False)

            CssStr = Replace(CssStr, "[[ %enback% ]]", ccEnsenBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %enfont% ]]", ccEnsenFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %enfontsize% ]]", nmcEnsenFont.Value.ToString)

            cEnc.FileWrite(gPath & "dyn\work\p\css\line.css", CssStr, False)

            'column_cond用cssの処理
            CssStr = cEnc.FileRead(gPath & "dyn\css\cond.css", False)

            CssStr = Replace(CssStr, "[[ %condback% ]]", ccSearchBack.txtColor.Text)

            cEnc.FileWrite(gPath & "dyn\work\p\css\cond.css", CssStr, False)

            '一覧・項目用css処理
            CssStr = cEnc.FileRead(gPath & "dyn\css\list.css", False)

            CssStr = Replace(CssStr, "[[ %sortback% ]]", ccSortBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %itemback% ]]", ccItemBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %chkback% ]]", ccSelectBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %iconback% ]]", ccIconBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hoverback% ]]", ccHoverBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %listborder% ]]", ccListBorder.txtColor.Text)
            ' The price colour is replaced again here and in detail.css because Replace only works
            ' on the one string it is given, so each template needs its own pass.
            CssStr = Replace(CssStr, "[[ %pricecolor% ]]", ccPriceFont.txtColor.Text)

            ' Fills 5 × 7 = 35 width placeholders. For example, i = 2 and j = 3 builds "[[
            ' %col23_width% ]]" and takes DsListHead.Tables(2).Rows(3)(2), since j is one-based
            ' and columns are zero-based. DsListHead needs at least five tables, each with four
            ' rows and seven columns; otherwise the index error is logged and rethrown to AllSave.
            Dim i, j As Integer
            For i = 0 To 4
                For j = 1 To 7
                    CssStr = Replace(CssStr, "[[ %col" & i & j & "_width% ]]", DsListHead.Tables(i).Rows(3)(j - 1).ToString)
                Next
            Next

            CssStr = Replace(CssStr, "[[ %themeback% ]]", ccThemeBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %themefont% ]]", ccThemeFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %themeborder% ]]", ccThemeBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %themefontsize% ]]", nmcThemeFont.Value.ToString)

            cEnc.FileWrite(gPath & "dyn\work\p\css\list.css", CssStr, False)

            '個別用css処理
            CssStr = cEnc.FileRead(gPath & "dyn\css\detail.css", False)

            CssStr = Replace(CssStr, "[[ %fonttype% ]]", txtAllFont.Text)
            CssStr = Replace(CssStr, "[[ %hupback% ]]", ccUpperHeadBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hupitemback% ]]", ccUpperItemBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hupborder% ]]", ccUpperBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hupstback% ]]", ccEmphasisBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hupstborder% ]]", ccEmphasisBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hupstfont% ]]", ccEmphasisFont.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %goodborder% ]]", ccGoodBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hunback% ]]", ccUnderBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %hunborder% ]]", ccUnderBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %mapborder% ]]", ccMapBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %inqback% ]]", ccInquiryBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %inqborder% ]]", ccInquiryBorder.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %collback% ]]", ccDetCollectBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %singleback% ]]", ccDetSingleBack.txtColor.Text)
            CssStr = Replace(CssStr, "[[ %pricecolor% ]]", ccPriceFont.txtColor.Text)

            ' Same scheme for the detail template, but with 5 × 5 widths from DsDetailHead. For
            ' example, k = 0 and m = 5 gives "[[ %col05_width% ]]" from Tables(0).Rows(3)(4). The
            ' placeholder names overlap the list ones, which is harmless because they go into a
            ' different file.
            Dim k, m As Integer
            For k = 0 To 4
                For m = 1 To 5
                    CssStr = Replace(CssStr, "[[ %col" & k & m & "_width% ]]", DsDetailHead.Tables(k).Rows(3)(m - 1).ToString)
                Next
            Next

            cEnc.FileWrite(gPath & "dyn\work\p\css\detail.css", CssStr, False)

            'list_map.cssの生成
            CssStr = cEnc.FileRead(gPath & "dyn\css\list_map.css", False)

            ' list_map.css has no placeholders to fill; it still goes through FileRead and
            ' FileWrite so it lands in the work css folder with the others.
            cEnc.FileWrite(gPath & "dyn\work\p\css\list_map.css", CssStr, False)

        Catch ex As Exception
            ' The error is logged and then rethrown, so AllSave skips every later step and shows
            ' its error dialog instead.
            cLog.WriteLog("【エラー】【CssSet】" & ex.Message)
            Throw ex
        End Try
    End Sub
#End Region

#Region "各フォームの値をDsDesignSetへ反映"
    ''' <summary>各フォームの値をDsDesignSetへ反映するメソッドです</summary>
    ''' <remarks></remarks>
    Private Sub ReflectSettings()
        '共通
        Try
            '【共通】【ヘッダー】【メニュー項目】
            DsDesignSet.Tables("HeaderMenu").Rows(0)("backcolor") = ccMenuBack.txtColor.Text
            ' Every write targets Rows(0) of a named table, so each table must already exist in
            ' DsDesignSet with at least one row; a missing table or row raises an exception that
            ' is logged and rethrown.
            DsDesignSet.Tables("HeaderMenu").Rows(0)("fontcolor") = ccMenuFont.txtColor.Text
            DsDesignSet.Tables("HeaderMenu").Rows(0)("accolor") = ccAccount.txtColor.Text

            '【共通】【ヘッダー】【更新日時・検索件数】
            DsDesignSet.Tables("UpdateDate").Rows(0)("actcolor") = ccActFont.txtColor.Text
            DsDesignSet.Tables("UpdateDate").Rows(0)("nextcolor") = ccNextFont.txtColor.Text

            '【共通】【全体】
            DsDesignSet.Tables("All").Rows(0)("fontcolor") = ccAllFont.txtColor.Text
            DsDesignSet.Tables("All").Rows(0)("fonttype") = txtAllFont.Text
            ' Numeric settings are stored as the NumericUpDown Decimal, while CssSet writes the
            ' same value as a string.
            DsDesignSet.Tables("All").Rows(0)("fontsize") = nmcAllFont.Value

            '【共通】【ヘッダーアンダー】
            DsDesignSet.Tables("HeadUnder").Rows(0)("linecolor") = ccHeadUnder.txtColor.Text

            '【共通】【コピーライト】
            DsDesignSet.Tables("CopyRight").Rows(0)("copyright") = txtCopyRight.Text

            '【各一覧】【区切り線】
            DsDesignSet.Tables("Ensen").Rows(0)("backcolor") = ccEnsenBack.txtColor.Text
            DsDesignSet.Tables("Ensen").Rows(0)("fontcolor") = ccEnsenFont.txtColor.Text
            DsDesignSet.Tables("Ensen").Rows(0)("fontsize") = nmcEnsenFont.Value

            '【各一覧】【検索条件】
            DsDesignSet.Tables("Search").Rows(0)("backcolor") = ccSearchBack.txtColor.Text

            '【各一覧】【項目（商品）一覧】
            DsDesignSet.Tables("ListBackColor").Rows(0)("sort") = ccSortBack.txtColor.Text
            DsDesignSet.Tables("ListBackColor").Rows(0)("item") = ccItemBack.txtColor.Text
            DsDesignSet.Tables("ListBackColor").Rows(0)("select") = ccSelectBack.txtColor.Text
            DsDesignSet.Tables("ListBackColor").Rows(0)("icon") = ccIconBack.txtColor.Text
            DsDesignSet.Tables("ListBackColor").Rows(0)("hover") = ccHoverBack.txtColor.Text

            '【各一覧】【枠線】
            DsDesignSet.Tables("ListBorder").Rows(0)("color") = ccListBorder.txtColor.Text

            '【各一覧】【地図で見る】
            DsDesignSet.Tables("MapList").Rows(0)("show") = chkMapList.Checked
            ' The map list stores its show flag as a Boolean taken straight from the check box,
            ' next to the marker limit value.
            DsDesignSet.Tables("MapList").Rows(0)("limit") = nmcMkLimit.Value

            '【個別】【簡単情報】
            DsDesignSet.Tables("SimpleBorder").Rows(0)("color") = ccSimpleBorder.txtColor.Text

            '【個別】【上部情報】
            DsDesignSet.Tables("UpperInfo").Rows(0)("headbackcolor") = ccUpperHeadBack.txtColor.Text
            DsDesignSet.Tables("UpperInfo").Rows(0)("itembackcolor") = ccUpperItemBack.txtColor.Text
            DsDesignSet.Tables("UpperInfo").Rows(0)("bordercolor") = ccUpperBorder.txtColor.Text

            '【個別】【強調区分　重要】
            DsDesignSet.Tables("Emphasis").Rows(0)("backcolor") = ccEmphasisBack.txtColor.Text
            DsDesignSet.Tables("Emphasis").Rows(0)("bordercolor") = ccEmphasisBorder.txtColor.Text
            DsDesignSet.Tables("Emphasis").Rows(0)("fontcolor") = ccEmphasisFont.txtColor.Text

            '【個別】【強調区分　こんな方にお勧め】
            DsDesignSet.Tables("Good").Rows(0)("bordercolor") = ccGoodBorder.txtColor.Text

            '【個別】【下部情報】
            DsDesignSet.Tables("UnderInfo").Rows(0)("backcolor") = ccUnderBack.txtColor.Text
            DsDesignSet.Tables("UnderInfo").Rows(0)("bordercolor") = ccUnderBorder.txtColor.Text

            '【個別】【地図で見る】
            DsDesignSet.Tables("Map").Rows(0)("show") = chkMap.Checked
            DsDesignSet.Tables("Map").Rows(0)("bordercolor") = ccMapBorder.txtColor.Text

            '【個別】【一括問い合わせ】
            DsDesignSet.Tables("Inquiry").Rows(0)("detail") = chkInquiry.Checked

            '【個別】【問い合わせ項目リスト】
            DsDesignSet.Tables("InquiryItem").Rows(0)("backcolor") = ccInquiryBack.txtColor.Text
            DsDesignSet.Tables("InquiryItem").Rows(0)("bordercolor") = ccInquiryBorder.txtColor.Text

            '【個別】【項目（商品）群】
            DsDesignSet.Tables("Collect").Rows(0)("backcolor") = ccDetCollectBack.txtColor.Text

            '【個別】【項目（商品）】
            DsDesignSet.Tables("Single").Rows(0)("backcolor") = ccDetSingleBack.txtColor.Text

            '【共通】【価格】
            DsDesignSet.Tables("Price").Rows(0)("fontcolor") = ccPriceFont.txtColor.Text

            '【共通】【その他】
            DsDesignSet.Tables("Other").Rows(0)("bordercolor") = ccOtherBorder.txtColor.Text

            ' These text and flag settings are kept only in the dataset; CssSet does not use them.
            DsDesignSet.Tables("Company").Rows(0)("name") = txtCompany.Text
            DsDesignSet.Tables("Area").Rows(0)("name") = txtArea.Text
            DsDesignSet.Tables("Tel").Rows(0)("number") = txtTel.Text
            DsDesignSet.Tables("DateShow").Rows(0)("show") = chkUpdateDate.Checked
            DsDesignSet.Tables("Interests").Rows(0)("explan") = txtInterests.Text

            ' All five loan show flags are written on every save, whatever loan is selected.
            DsDesignSet.Tables("Loan1").Rows(0)("show") = chkLoan1.Checked
            DsDesignSet.Tables("Loan2").Rows(0)("show") = chkLoan2.Checked
            DsDesignSet.Tables("Loan3").Rows(0)("show") = chkLoan3.Checked
            DsDesignSet.Tables("Loan4").Rows(0)("show") = chkLoan4.Checked
            DsDesignSet.Tables("Loan5").Rows(0)("show") = chkLoan5.Checked

            ' The deposit, bonus, rate, period and bonus-display controls are shared by the five
            ' loans. Select Case True takes the first radio button that is checked and writes only
            ' that loan's row, so the other rows keep their earlier values. If no button is
            ' checked, no loan details are saved.
            Select Case True
                Case rdbLoan1.Checked
                    DsDesignSet.Tables("Loan1").Rows(0)("deposit") = txtDeposit.Text
                    DsDesignSet.Tables("Loan1").Rows(0)("bonus") = txtBonus.Text
                    DsDesignSet.Tables("Loan1").Rows(0)("rate") = nmcRate.Value
                    DsDesignSet.Tables("Loan1").Rows(0)("period") = nmcPeriod.Value
                    DsDesignSet.Tables("Loan1").Rows(0)("bonusshow") = chkBonusShow.Checked
                Case rdbLoan2.Checked
                    DsDesignSet.Tables("Loan2").Rows(0)("deposit") = txtDeposit.Text
                    DsDesignSet.Tables("Loan2").Rows(0)("bonus") = txtBonus.Text
                    DsDesignSet.Tables("Loan2").Rows(0)("rate") = nmcRate.Value
                    DsDesignSet.Tables("Loan2").Rows(0)("period") = nmcPeriod.Value
                    DsDesignSet.Tables("Loan2").Rows(0)("bonusshow") = chkBonusShow.Checked
                Case rdbLoan3.Checked
                    DsDesignSet.Tables("Loan3").Rows(0)("deposit") = txtDeposit.Text
                    DsDesignSet.Tables("Loan3").Rows(0)("bonus") = txtBonus.Text
                    DsDesignSet.Tables("Loan3").Rows(0)("rate") = nmcRate.Value
                    DsDesignSet.Tables("Loan3").Rows(0)("period") = nmcPeriod.Value
                    DsDesignSet.Tables("Loan3").Rows(0)("bonusshow") = chkBonusShow.Checked
                Case rdbLoan4.Checked
                    DsDesignSet.Tables("Loan4").Rows(0)("deposit") = txtDeposit.Text
                    DsDesignSet.Tables("Loan4").Rows(0)("bonus") = txtBonus.Text
                    DsDesignSet.Tables("Loan4").Rows(0)("rate") = nmcRate.Value
                    DsDesignSet.Tables("Loan4").Rows(0)("period") = nmcPeriod.Value
                    DsDesignSet.Tables("Loan4").Rows(0)("bonusshow") = chkBonusShow.Checked
                Case rdbLoan5.Checked
                    DsDesignSet.Tables("Loan5").Rows(0)("deposit") = txtDeposit.Text
                    DsDesignSet.Tables("Loan5").Rows(0)("bonus") = txtBonus.Text
                    DsDesignSet.Tables("Loan5").Rows(0)("rate") = nmcRate.Value
                    DsDesignSet.Tables("Loan5").Rows(0)("period") = nmcPeriod.Value
                    DsDesignSet.Tables("Loan5").Rows(0)("bonusshow") = chkBonusShow.Checked
            End Select

            DsDesignSet.Tables("Theme").Rows(0)("backcolor") = ccThemeBack.txtColor.Text
            DsDesignSet.Tables("Theme").Rows(0)("fontcolor") = ccThemeFont.txtColor.Text
            DsDesignSet.Tables("Theme").Rows(0)("bordercolor") = ccThemeBorder.txtColor.Text
            DsDesignSet.Tables("Theme").Rows(0)("fontsize") = nmcThemeFont.Value

            ' The custom footer goes straight to a text file instead of the dataset, and this
            ' happens inside ReflectSettings, so an I/O error here stops the save before any XML
            ' is written.
            cEnc.FileWrite(gPath & "dyn\parts\custom_footer.txt", txtCustomFooter.Text, False)

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReflectSettings】" & ex.Message)
            Throw ex
        End Try
    End Sub
#End Region

    ''' <summary>「保存」ボタンを押下した場合の処理です</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' AllSave catches its own errors, so the preview is refreshed whether or not the save
        ' succeeded.
        AllSave()

        'Browserのプレビューをリロード
        wbMain.Refresh()
    End Sub

    ''' <summary>保存処理メソッドです</summary>
    ''' <remarks></remarks>
    Public Sub AllSave()
        Try
            ' The wait cursor is reset in Finally on both success and failure.
            Me.Cursor = Cursors.WaitCursor

            'css生成
            CssSet()

            '各フォームの値をDsDesignSetに反映
            ReflectSettings()

            'Xmlファイルへの書き込み
            fSave11() '設定保存
            ' These run after ReflectSettings has updated DsDesignSet and before design.xml is
            ' written.
            fSave12() '画像サイズ保存
            fSave13() '文言保存
            fSave14() '価格表示保存

            'デザイン情報Xmlファイル出力
            DsDesignSet.WriteXml(gPath & "dyn\design.xml")

            'サンプル用の画像をreleaseへコピー
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\p\images", gPath & "dyn\release\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            ' Copies the sample images of both work trees, p and s, into the matching release
            ' folders; errors appear as dialogs, and if the user cancels nothing is thrown.
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\s\images", gPath & "dyn\release\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

            '全件アップフラグの作成
            If Not File.Exists(gPath & "dyn\fullupload") Then
                ' File.Create returns an open FileStream, which is closed at once, so the result
                ' is an empty file whose existence alone acts as the full-upload marker.
                File.Create(gPath & "dyn\fullupload").Close()
            End If

            ' Places the saved label near the middle of the form; for a form of 800 × 600 this
            ' gives (347, 290).
            lblSaveEnd.Location = New Point(CInt(Me.Size.Width / 2 - 53), CInt(Me.Size.Height / 2 - 10))
            lblSaveEnd.Visible = True

            '10秒保持
            Timer1.Start()
        Catch ex As Exception
            ' Exceptions rethrown by CssSet or ReflectSettings end up here, so on failure the
            ' saved label is not shown and the timer is not started.
            cLog.WriteLog("【エラー】【AllSave】" & ex.Message)
            MsgBox("データ保存エラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Hides the saved label and stops the timer, so it fires only once per save.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblSaveEnd.Visible = False
        Timer1.Stop()
    End Sub

    ''' <summary>「戻る」ボタンを押下した場合の処理です</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click

        ' Loading stays True while the datasets are rebuilt and frmSet runs. It is cleared before
        ' the radio buttons are restored, and again in Finally so that an error cannot leave it
        ' set.
        Try
            Me.Cursor = Cursors.WaitCursor
            Loading = True

            ' The form is hidden during the reload and shown again in Finally.
            Me.Hide()

            '図利用の背景色の選択
            Dim itemNo As Integer = 0
            ' The selected background option is saved as an index before the reload and applied
            ' again at the end. If no button is checked the index stays 0, so the first option
            ' ends up selected.
            Select Case True
                Case rdbItemSyubetu1.Checked
                    itemNo = 0
                Case rdbItemSyubetu2.Checked
                    itemNo = 1
                Case rdbItemSyubetu3.Checked
                    itemNo = 2
                Case rdbItemSyubetu4.Checked
                    itemNo = 3
                Case rdbItemSyubetu5.Checked
                    itemNo = 4
            End Select

            '図利用の背景色の選択(個別)
            Dim itemNoDet As Integer = 0
            Select Case True
                Case rdbItemSyubetuDet1.Checked
                    itemNoDet = 0
                Case rdbItemSyubetuDet2.Checked
                    itemNoDet = 1
                Case rdbItemSyubetuDet3.Checked
                    itemNoDet = 2
                Case rdbItemSyubetuDet4.Checked
                    itemNoDet = 3
                Case rdbItemSyubetuDet5.Checked
                    itemNoDet = 4
            End Select

            '図利用の背景色の選択(SMF)
            Dim itemNo2 As Integer = 0
            Select Case True
                Case rdbItemSyubetuS1.Checked
                    itemNo2 = 0
                Case rdbItemSyubetuS2.Checked
                    itemNo2 = 1
                Case rdbItemSyubetuS3.Checked
                    itemNo2 = 2
                Case rdbItemSyubetuS4.Checked
                    itemNo2 = 3
                Case rdbItemSyubetuS5.Checked
                    itemNo2 = 4
            End Select

            '図利用の背景色の選択(SMF個別)
            Dim itemNo2Det As Integer = 0
            Select Case True
                Case rdbItemSyubetuDetS1.Checked
                    itemNo2Det = 0
                Case rdbItemSyubetuDetS2.Checked
                    itemNo2Det = 1
                Case rdbItemSyubetuDetS3.Checked
                    itemNo2Det = 2
                Case rdbItemSyubetuDetS4.Checked
                    itemNo2Det = 3
                Case rdbItemSyubetuDetS5.Checked
                    itemNo2Det = 4
            End Select

            ' Each dataset that exists is cleared, disposed and replaced with an empty DataSet
            ' before frmSet runs. A field that is already Nothing stays Nothing.
            If DsListHead IsNot Nothing Then
                DsListHead.Clear()
                DsListHead.Dispose()
                DsListHead = Nothing
                DsListHead = New DataSet
            End If
            If DsListItem IsNot Nothing Then
                DsListItem.Clear()
                DsListItem.Dispose()
                DsListItem = Nothing
                DsListItem = New DataSet
            End If
            If DsDetailHead IsNot Nothing Then
                DsDetailHead.Clear()
                DsDetailHead.Dispose()
                DsDetailHead = Nothing
                DsDetailHead = New DataSet
            End If
            If DsDetailItem IsNot Nothing Then
                DsDetailItem.Clear()
                DsDetailItem.Dispose()
                DsDetailItem = Nothing
                DsDetailItem = New DataSet
            End If
            If DsDetailBottom IsNot Nothing Then
                DsDetailBottom.Clear()
                DsDetailBottom.Dispose()
                DsDetailBottom = Nothing
                DsDetailBottom = New DataSet
            End If
            If DsTitleAnother IsNot Nothing Then
                DsTitleAnother.Clear()
                DsTitleAnother.Dispose()
                DsTitleAnother = Nothing
                DsTitleAnother = New DataSet
            End If
            If DsListItemSMF IsNot Nothing Then
                DsListItemSMF.Clear()
                DsListItemSMF.Dispose()
                DsListItemSMF = Nothing
                DsListItemSMF = New DataSet
            End If
            If DsDetailItemSMF IsNot Nothing Then
                DsDetailItemSMF.Clear()
                DsDetailItemSMF.Dispose()
                DsDetailItemSMF = Nothing
                DsDetailItemSMF = New DataSet
            End If

            '実行時オブジェクト処理
            DsDesignState.Tables(DesignState).Rows(0)("headsync") = chkSyncHead.Checked.ToString
            ' The sync check boxes are stored as "True"/"False" strings in the DesignState row
            ' before frmSet reloads the form.
            DsDesignState.Tables(DesignState).Rows(0)("headsync_det") = chkSyncHead2.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0)("headsync_smf") = chkSyncHead3.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0)("headsync_det_smf") = chkSyncHead4.Checked.ToString

            'プレビュー更新
            frmSet()

            'Browserのプレビューをリロード
            wbMain.Refresh()

            ' Loading is set False before the radio buttons are restored, so the Checked
            ' assignments below run with the flag already cleared.
            Loading = False

            '図利用時の背景色調整
            Select Case itemNo
                ' Setting Checked to True on a button that is already checked changes nothing;
                ' otherwise it unchecks the others in its group.
                Case 0
                    rdbItemSyubetu1.Checked = True
                Case 1
                    rdbItemSyubetu2.Checked = True
                Case 2
                    rdbItemSyubetu3.Checked = True
                Case 3
                    rdbItemSyubetu4.Checked = True
                Case 4
                    rdbItemSyubetu5.Checked = True
            End Select

            ' Same restore for the detail background option.
            Select Case itemNoDet
                Case 0
                    rdbItemSyubetuDet1.Checked = True
                Case 1
                    rdbItemSyubetuDet2.Checked = True
                Case 2
                    rdbItemSyubetuDet3.Checked = True
                Case 3
                    rdbItemSyubetuDet4.Checked = True
                Case 4
                    rdbItemSyubetuDet5.Checked = True
            End Select

            '図利用時の背景色調整
            Select Case itemNo2
                ' Same restore for the SMF list option.
                Case 0
                    rdbItemSyubetuS1.Checked = True
                Case 1
                    rdbItemSyubetuS2.Checked = True
                Case 2
                    rdbItemSyubetuS3.Checked = True
                Case 3
                    rdbItemSyubetuS4.Checked = True
                Case 4
                    rdbItemSyubetuS5.Checked = True
            End Select

            ' Same restore for the SMF detail option.
            Select Case itemNo2Det
                Case 0
                    rdbItemSyubetuDetS1.Checked = True
                Case 1
                    rdbItemSyubetuDetS2.Checked = True
                Case 2
                    rdbItemSyubetuDetS3.Checked = True
                Case 3
                    rdbItemSyubetuDetS4.Checked = True
                Case 4
                    rdbItemSyubetuDetS5.Checked = True
            End Select

            ' PreviewSet runs last, after all four radio selections are back in place.
            PreviewSet()
        Catch ex As Exception
            ' A reload failure is logged and reported, and the Finally block still shows the form
            ' again.
            cLog.WriteLog("【エラー】【btnReturn_Click】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        Finally
            ' Showing the form and clearing Loading here covers both paths; on success, Loading is
            ' already False.
            Me.Show()
            Loading = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
