' Builds five SMF detail-item lists, renders the SMF detail block from the dyn\parts templates
' into the preview browser, saves that block, loads theme defaults and rebuilds the preview when
' the settings tab changes. CreateItemArrayDetSMF fills arrDetItemSMF. The radio-button handler
' binds the grid to the matching table of DsDetailItemSMF and passes that array to ItemColumnSet.
' BrowserReLoad14 (with op False) and CreateDetailSMFParts (with op True) both go through
' ReplaceDetailSMF, which expands one row template per table row whose column 1 is filled. Each
' preview built here reads a page under dyn\work and writes the filled copy to a subfolder, so the
' source keeps its tokens for the next rebuild. Helpers log and rethrow errors; only the event
' handlers show a message box.
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

#Region "変数"


#Region "設定ファイル"

#End Region
#End Region

#Region "コントロール"

#End Region

#Region "ItemArray作成"


    ''' <summary>
    ''' Produces one ArrayList per index 0 to 4: 0 for fHouse, 1 for fMansion, 2 for fLand, 3 for
    ''' fInvestment and 4 for fAll. The item names are added in a fixed order, and an item is left
    ''' out when its flag test fails. The resulting array is later passed with grdDetailItemSMF to
    ''' ItemColumnSet.
    ''' </summary>
    Private Sub CreateItemArrayDetSMF()
        '-概要---------------------------------------------
        ' detail-items(SMF版)で使用する項目制御コレクション作成
        '--------------------------------------------------
        Dim fHouse As Boolean = False
        Dim fInvestment As Boolean = False
        Dim fLand As Boolean = False
        Dim fMansion As Boolean = False
        Dim fAll As Boolean = False

        Try
            Dim loopCnt As Integer
            For loopCnt = 0 To 4

                ' All flags are reset on every pass, so exactly one is true per index.
                fHouse = False
                fInvestment = False
                fLand = False
                fMansion = False
                fAll = False

                Select Case loopCnt
                    Case 0 : fHouse = True
                    Case 1 : fMansion = True
                    Case 2 : fLand = True
                    Case 3 : fInvestment = True
                    Case 4 : fAll = True
                End Select

                ' A new list replaces any earlier one at this index, so running the method again
                ' rebuilds the lists rather than appending duplicate names.
                arrDetItemSMF(loopCnt) = New ArrayList
                arrDetItemSMF(loopCnt).Add("")                      'No.0 項目名用　Head用プレスホルダー
                arrDetItemSMF(loopCnt).Add("物件画像")
                arrDetItemSMF(loopCnt).Add("価格")
                arrDetItemSMF(loopCnt).Add("物件番号")
                arrDetItemSMF(loopCnt).Add("物件コード")
                arrDetItemSMF(loopCnt).Add("種目")
                arrDetItemSMF(loopCnt).Add("交通")
                arrDetItemSMF(loopCnt).Add("経路")
                arrDetItemSMF(loopCnt).Add("経路2")
                arrDetItemSMF(loopCnt).Add("経路3")
                arrDetItemSMF(loopCnt).Add("最寄施設")
                arrDetItemSMF(loopCnt).Add("学区")
                arrDetItemSMF(loopCnt).Add("沿線")
                arrDetItemSMF(loopCnt).Add("駅名")
                arrDetItemSMF(loopCnt).Add("バス")
                arrDetItemSMF(loopCnt).Add("徒歩")
                arrDetItemSMF(loopCnt).Add("車")
                arrDetItemSMF(loopCnt).Add("沿線2")
                arrDetItemSMF(loopCnt).Add("駅名2")
                arrDetItemSMF(loopCnt).Add("バス2")
                arrDetItemSMF(loopCnt).Add("徒歩2")
                arrDetItemSMF(loopCnt).Add("車2")
                arrDetItemSMF(loopCnt).Add("沿線3")
                arrDetItemSMF(loopCnt).Add("駅名3")
                arrDetItemSMF(loopCnt).Add("バス3")
                arrDetItemSMF(loopCnt).Add("徒歩3")
                arrDetItemSMF(loopCnt).Add("車3")

                ' Land (index 2) is the only set without 消費税; index 4 keeps it.
                If fLand = False Then
                    arrDetItemSMF(loopCnt).Add("消費税")
                End If

                ' Only index 1 and index 4 get the management fee and repair reserve items.
                If fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("管理費")
                    arrDetItemSMF(loopCnt).Add("修繕積立費")
                End If

                If fLand = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("坪単価")
                End If

                ' The three yield-related items appear only for index 3 and index 4.
                If fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("現状・予想")
                    arrDetItemSMF(loopCnt).Add("利回り")
                    arrDetItemSMF(loopCnt).Add("年間収入")
                End If

                arrDetItemSMF(loopCnt).Add("物件名")
                arrDetItemSMF(loopCnt).Add("物件名フリガナ")

                If fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("号室")
                End If

                ' Index 2 and index 3 get no room-count or layout items.
                If fHouse = True Or fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("部屋数")
                    arrDetItemSMF(loopCnt).Add("間取")
                    arrDetItemSMF(loopCnt).Add("間取詳細")
                End If

                arrDetItemSMF(loopCnt).Add("住所1")
                arrDetItemSMF(loopCnt).Add("住所2")

                If fLand = False Then
                    arrDetItemSMF(loopCnt).Add("西暦築年月")
                    arrDetItemSMF(loopCnt).Add("築年数")
                End If

                arrDetItemSMF(loopCnt).Add("引渡時期")
                arrDetItemSMF(loopCnt).Add("引渡年月")
                arrDetItemSMF(loopCnt).Add("現況")


                If fHouse = True Or fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("地上階")
                    arrDetItemSMF(loopCnt).Add("地下階")
                End If

                ' 所在階 is limited to index 1, so the fAll set at index 4 does not contain every
                ' item that exists elsewhere.
                If fMansion = True Then
                    arrDetItemSMF(loopCnt).Add("所在階")
                End If

                If fMansion = True Or fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("階建")
                    arrDetItemSMF(loopCnt).Add("階/階建")
                End If

                If fLand = False Then
                    arrDetItemSMF(loopCnt).Add("駐車場")
                End If

                If fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("駐車場月額")
                End If

                If fLand = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("建築条件")
                End If

                arrDetItemSMF(loopCnt).Add("計測方法")

                ' Land area items are left out only for index 1. House, land, investment and the
                ' fAll set all carry them.
                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("土地面積")
                    arrDetItemSMF(loopCnt).Add("土地面積(坪)")
                End If

                If fHouse = True Or fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("建物面積")
                    arrDetItemSMF(loopCnt).Add("建物面積(坪)")
                End If

                ' Like 所在階, the exclusive-area pair exists only in the index 1 list and not in
                ' index 4.
                If fMansion = True Then
                    arrDetItemSMF(loopCnt).Add("専有面積")
                    arrDetItemSMF(loopCnt).Add("専有面積(坪)")
                End If

                arrDetItemSMF(loopCnt).Add("私道面積")

                If fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("バルコニ面積")
                    arrDetItemSMF(loopCnt).Add("方向")
                End If

                ' Index 1 lists carry no building-coverage or floor-area ratios, but they still
                ' receive both 用途地域 entries, which are added unconditionally.
                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("建ぺい率1")
                    arrDetItemSMF(loopCnt).Add("容積率1")
                End If

                arrDetItemSMF(loopCnt).Add("用途地域1")

                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("建ぺい率2")
                    arrDetItemSMF(loopCnt).Add("容積率2")
                End If

                arrDetItemSMF(loopCnt).Add("用途地域2")

                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("地目")
                End If

                If fLand = False Then
                    arrDetItemSMF(loopCnt).Add("建物構造")
                End If
                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("都市計画")
                End If
                arrDetItemSMF(loopCnt).Add("国土法届出")

                arrDetItemSMF(loopCnt).Add("土地権利")

                ' The five leasehold items follow the same rule as land area: they are present in
                ' every list except index 1.
                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("借地期間年")
                    arrDetItemSMF(loopCnt).Add("借地期間月")
                    arrDetItemSMF(loopCnt).Add("借地期限年")
                    arrDetItemSMF(loopCnt).Add("借地期限月")
                    arrDetItemSMF(loopCnt).Add("借地料")
                End If

                If fMansion = True Or fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("棟総戸数")
                End If

                If fMansion = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("管理組合")
                    arrDetItemSMF(loopCnt).Add("管理形態")
                    arrDetItemSMF(loopCnt).Add("管理会社")
                    arrDetItemSMF(loopCnt).Add("管理人状況")
                End If

                arrDetItemSMF(loopCnt).Add("評価点")
                arrDetItemSMF(loopCnt).Add("登録日")
                arrDetItemSMF(loopCnt).Add("確認日")
                arrDetItemSMF(loopCnt).Add("確認予定日")



                arrDetItemSMF(loopCnt).Add("特色")
                arrDetItemSMF(loopCnt).Add("小学校区")
                arrDetItemSMF(loopCnt).Add("小学校距離")
                arrDetItemSMF(loopCnt).Add("小学校区(距離)")
                arrDetItemSMF(loopCnt).Add("中学校区")
                arrDetItemSMF(loopCnt).Add("中学校距離")
                arrDetItemSMF(loopCnt).Add("中学校区(距離)")

                arrDetItemSMF(loopCnt).Add("取引態様")
                arrDetItemSMF(loopCnt).Add("手数料")
                arrDetItemSMF(loopCnt).Add("手数料単位")

                arrDetItemSMF(loopCnt).Add("メモ")

                arrDetItemSMF(loopCnt).Add("バス停種別")
                arrDetItemSMF(loopCnt).Add("バス停名")
                arrDetItemSMF(loopCnt).Add("バス停手段")
                arrDetItemSMF(loopCnt).Add("バス停時間")

                arrDetItemSMF(loopCnt).Add("最寄施設距離")


                arrDetItemSMF(loopCnt).Add("建築確認番号")
                arrDetItemSMF(loopCnt).Add("特記事項")

                If fInvestment = True Or fAll = True Then
                    arrDetItemSMF(loopCnt).Add("備考")
                End If

                arrDetItemSMF(loopCnt).Add("Webコメント")
                arrDetItemSMF(loopCnt).Add("携帯Webコメント")

                arrDetItemSMF(loopCnt).Add("区分")

                If fMansion = False Then
                    arrDetItemSMF(loopCnt).Add("接道状況")
                End If

                ' This block repeats the test above it. Every list except index 1 gets a combined
                ' entry followed by four numbered groups of five road-frontage items (type,
                ' designation, direction, width, frontage).
                If fMansion = False Then
                    '接道
                    arrDetItemSMF(loopCnt).Add("接道(全て)")
                    arrDetItemSMF(loopCnt).Add("接道種別1")
                    arrDetItemSMF(loopCnt).Add("位置指定1")
                    arrDetItemSMF(loopCnt).Add("接道方向1")
                    arrDetItemSMF(loopCnt).Add("幅員1")
                    arrDetItemSMF(loopCnt).Add("接面1")

                    arrDetItemSMF(loopCnt).Add("接道種別2")
                    arrDetItemSMF(loopCnt).Add("位置指定2")
                    arrDetItemSMF(loopCnt).Add("接道方向2")
                    arrDetItemSMF(loopCnt).Add("幅員2")
                    arrDetItemSMF(loopCnt).Add("接面2")

                    arrDetItemSMF(loopCnt).Add("接道種別3")
                    arrDetItemSMF(loopCnt).Add("位置指定3")
                    arrDetItemSMF(loopCnt).Add("接道方向3")
                    arrDetItemSMF(loopCnt).Add("幅員3")
                    arrDetItemSMF(loopCnt).Add("接面3")

                    arrDetItemSMF(loopCnt).Add("接道種別4")
                    arrDetItemSMF(loopCnt).Add("位置指定4")
                    arrDetItemSMF(loopCnt).Add("接道方向4")
                    arrDetItemSMF(loopCnt).Add("幅員4")
                    arrDetItemSMF(loopCnt).Add("接面4")
                End If

                '諸費用
                arrDetItemSMF(loopCnt).Add("諸費用(全て)")
                arrDetItemSMF(loopCnt).Add("諸費用名1")
                arrDetItemSMF(loopCnt).Add("諸費用額1")
                arrDetItemSMF(loopCnt).Add("諸費用名2")
                arrDetItemSMF(loopCnt).Add("諸費用額2")
                arrDetItemSMF(loopCnt).Add("諸費用名3")
                arrDetItemSMF(loopCnt).Add("諸費用額3")
                arrDetItemSMF(loopCnt).Add("諸費用名4")
                arrDetItemSMF(loopCnt).Add("諸費用額4")


            Next

        Catch ex As Exception
            ' The error is logged with the method name and then rethrown, so the caller decides
            ' how to report it.
            cLog.WriteLog("【エラー】【CreateItemArrayDetSMF】" & ex.Message)
            Throw ex
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Returns the SMF detail block for the preview. It fills the outer template with the rows of
    ''' the table chosen by the radio buttons, then replaces the remaining page tokens with fixed
    ''' markup. BrowserReLoad14 is the caller.
    ''' </summary>
    Private Function CreateDetailSMF() As String
        '-概要---------------------------------------------
        ' detail_info部を生成し、プレビューに反映
        '--------------------------------------------------
        Dim Buf As String = ""

        Dim tar As Integer = 0

        Try

            ' The template is read again on every call, so edits to det_info_s.txt appear on the
            ' next preview.
            Buf = cEnc.FileRead(gPath & "dyn\parts\det_info_s.txt", False)

            ' Select Case True takes the first checked button in S1 to S5 order. If none is
            ' checked, tar stays 0 and the index 0 table is rendered.
            Select Case True
                Case rdbItemSyubetuDetS1.Checked : tar = 0
                Case rdbItemSyubetuDetS2.Checked : tar = 1
                Case rdbItemSyubetuDetS3.Checked : tar = 2
                Case rdbItemSyubetuDetS4.Checked : tar = 3
                Case rdbItemSyubetuDetS5.Checked : tar = 4
            End Select

            ' op is False here. CreateDetailSMFParts passes True for the same template, so
            ' FixedKeyDecorate receives a different flag for the preview than for the saved parts.
            Buf = ReplaceDetailSMF(Buf, tar, False)


            ' These replacements run after the rows have been inserted, so any of these tokens
            ' that appear inside inserted item text are filled as well.
            Buf = Replace(Buf, "[[ %Image_ID% ]]", "no_images_main")
            Buf = Replace(Buf, "[[ %thumbs% ]]", "")

            ' The image token becomes a fixed 80 by 60 pixel img tag pointing at
            ' ./images/now_printing.png.
            Buf = Replace(Buf, "[[ %物件画像% ]]", "<img src=""./images/now_printing.png"" style=""width: 80px; height: 60px"" alt=""物件写真"" title=""物件写真"">")

            ' The phone token becomes a button plus a line that shows the literal XXXX as the
            ' property number.
            Buf = Replace(Buf, "[[ %電話番号ボタン% ]]", "<div class=""caller"">" & _
                                                 "  <button type=""button"">電話でお問合せ</button>" & _
                                                 "  <div style=""margin: 10px 0 0 0;"">物件番号をお伝えください。<br>物件番号「<span style=""font-size: 24px;"">XXXX</span>」</div>" & _
                                                 "</div>")
            Buf = Replace(Buf, "[[ %GoogleMap% ]]", "")


            CreateDetailSMF = Buf
        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailSMF】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Expands the row template det_info_s_o.txt once for each row of DsDetailItemSMF.Tables(tar)
    ''' whose column 1 is not empty, and puts the joined result at [[ %Items% ]] in text. tar must
    ''' be a valid table index (0 to 4 as used here). op is only forwarded to FixedKeyDecorate.
    ''' </summary>
    Private Function ReplaceDetailSMF(ByVal text As String, ByVal tar As Integer, ByVal op As Boolean) As String
        '-概要---------------------------------------------
        ' detail_info部の項目を置換
        '--------------------------------------------------

        Dim Buf As String = text
        Dim BufScript As String = ""
        Dim BufItems As String = ""

        Dim RepTitle As String = ""
        Dim RepItem As String = ""

        Dim rw As Integer
        Dim cm As Integer

        Try
            ' The row template is read once per call and then copied for every qualifying row.
            BufScript = cEnc.FileRead(gPath & "dyn\parts\det_info_s_o.txt", False)


            For rw = 0 To DsDetailItemSMF.Tables(tar).Rows.Count - 1

                ' A row whose column 1 is empty produces no output at all, even when its column 0
                ' head text is filled.
                If DsDetailItemSMF.Tables(tar).Rows(rw).Item(1).ToString = "" Then
                Else
                    ' A fresh copy of the row template goes at the end of the accumulated buffer.
                    ' Copies added earlier already had their tokens replaced, so the replacements
                    ' below affect only the new copy.
                    BufItems = BufItems & BufScript

                    For cm = 0 To (DsDetailItemSMF.Tables(tar).Columns.Count - 1)

                        ' Column 0 fills the [[ %Head% ]] token. Every later column targets [[
                        ' %Item% ]].
                        If cm = 0 Then
                            RepTitle = "[[ %Head% ]]"
                        Else
                            RepTitle = "[[ %Item% ]]"
                        End If


                        ' An empty cell turns RepItem into "", which deletes the token instead of
                        ' leaving it in the output.
                        If Not (DsDetailItemSMF.Tables(tar).Rows(rw).Item(cm).ToString = "") Then
                            If cm = 1 Then
                                ' Column 1 is wrapped in a values cell, and the class becomes
                                ' "values price" only when the key is exactly 価格. For example, a
                                ' row with head text in column 0 and 価格 in column 1 yields the
                                ' head text followed by <td class="values price"> around the
                                ' decorated key.
                                If DsDetailItemSMF.Tables(tar).Rows(rw).Item(cm).ToString = "価格" Then
                                    RepItem = "<td class=""values price"">" & FixedKeyDecorate(DsDetailItemSMF.Tables(tar).Rows(rw).Item(cm).ToString, modes.smf_detail, op) & "</td>"
                                Else
                                    RepItem = "<td class=""values"">" & FixedKeyDecorate(DsDetailItemSMF.Tables(tar).Rows(rw).Item(cm).ToString, modes.smf_detail, op) & "</td>"
                                End If
                            Else
                                ' Column 0 and any column after 1 are inserted as raw text with no
                                ' td wrapper.
                                RepItem = DsDetailItemSMF.Tables(tar).Rows(rw).Item(cm).ToString
                            End If
                        Else
                            RepItem = ""
                        End If

                        ' Replace substitutes every occurrence across the whole buffer, so a token
                        ' repeated within one template copy is filled in every place.
                        BufItems = Replace(BufItems, RepTitle, RepItem)

                    Next
                End If
            Next


            ' If no row has column 1 filled, BufItems stays empty and the Items token is removed.
            Buf = Replace(Buf, "[[ %Items% ]]", BufItems)

            ReplaceDetailSMF = Buf

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceDetailSMF】" & ex.Message)
            Throw ex
        End Try

    End Function

#Region "設定ファイル連動"


    ''' <summary>
    ''' One handler serves all five type radio buttons. Switching buttons raises CheckedChanged on
    ''' both the old and the new button, so this body can run twice for a single change; each run
    ''' reads the currently checked button.
    ''' </summary>
    Private Sub rdbItemSyubetuDetS_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rdbItemSyubetuDetS1.CheckedChanged, _
                                         rdbItemSyubetuDetS2.CheckedChanged, _
                                         rdbItemSyubetuDetS3.CheckedChanged, _
                                         rdbItemSyubetuDetS5.CheckedChanged, _
                                         rdbItemSyubetuDetS4.CheckedChanged
        ' Detail-Items(SMF) 種別変更
        'ラジオボタンの設定により、GridDetailItemsを切り替える
        Dim target As Integer = 0

        Try
            ' While Loading is True, nothing is rebound or redrawn. This keeps the grid and
            ' preview untouched during form initialisation.
            If Loading = False Then
                ' The button-to-index mapping matches CreateDetailSMF, which keeps the grid, the
                ' item lists and the preview on the same table.
                Select Case True
                    Case rdbItemSyubetuDetS1.Checked : target = 0
                    Case rdbItemSyubetuDetS2.Checked : target = 1
                    Case rdbItemSyubetuDetS3.Checked : target = 2
                    Case rdbItemSyubetuDetS4.Checked : target = 3
                    Case rdbItemSyubetuDetS5.Checked : target = 4
                End Select

                ' The grid is bound directly to the dataset table, so edits go into
                ' DsDetailItemSMF, which fSave14 writes out.
                grdDetailItemSMF.DataSource = DsDetailItemSMF.Tables(target)

                ' The item array for the same index goes to ItemColumnSet together with the grid
                ' and the "smfDetailItem" key.
                ItemColumnSet(grdDetailItemSMF, arrDetItemSMF, "smfDetailItem", target)

                BrowserReLoad14()

            End If
        Catch ex As Exception
            cLog.WriteLog("【エラー】【rdbItemSyubetuDetS_CheckedChanged】" & ex.Message)
            ' This is a top-level event, so the error is logged and shown to the user instead of
            ' being rethrown.
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the SMF detail preview page and shows it in wbMain. Its errors are rethrown to the
    ''' handler that called it.
    ''' </summary>
    Private Sub BrowserReLoad14()
        '-概要---------------------------------------------
        ' プレビューの再表示を実行
        '--------------------------------------------------
        '-戻値---------------------------------------------
        ' 無し
        '--------------------------------------------------
        Dim RawHTML As String = ""


        Try
            ' Reads the untouched page under dyn\work and writes the result to dyn\work\s, so [[
            ' %det_item% ]] is still present for the next reload.
            RawHTML = cEnc.FileRead(gPath & "dyn\work\smf_det.html", False)

            ' CreateDetailSMF runs here, and it reads the radio buttons at that moment.
            RawHTML = Replace(RawHTML, "[[ %det_item% ]]", CreateDetailSMF())

            cEnc.FileWrite(gPath & "dyn\work\s\smf_det.html", RawHTML, False)

            wbMain.Navigate(gPath & "dyn\work\s\smf_det.html")

            ' Focus is moved back to the grid after navigation so editing can continue.
            grdDetailItemSMF.Focus()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【BrowserReLoad14】" & ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Saves the SMF detail settings, then regenerates the five part files from the saved data.
    ''' </summary>
    Private Sub fSave14()
        Try
            ' Commits a cell edit that is still in progress, so the value being typed reaches the
            ' bound table before it is written.
            grdDetailItemSMF.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' WriteSchema stores the table definitions together with the data, so the column types
            ' are part of the saved XML.
            DsDetailItemSMF.WriteXml(gPath & "dyn\DetailItemSMF.xml", XmlWriteMode.WriteSchema)

            ' The part files are regenerated only after the XML write succeeds. An exception in
            ' the write skips them.
            CreateDetailSMFParts()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSave14】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes one part file per table index 0 to 4, using op True. The index is appended to the
    ''' name, so for example index 2 becomes det_info2.txt under dyn\work\s\parts.
    ''' </summary>
    Private Sub CreateDetailSMFParts()
        '-概要---------------------------------------------
        ' detail_infoパーツを生成し、ファイルに出力
        '--------------------------------------------------
        Dim Buf As String = ""
        Dim BufParts As String = ""

        Try

            ' The outer template is read once. ReplaceDetailSMF returns a new string and leaves
            ' Buf unchanged, so every index starts from the same template.
            Buf = cEnc.FileRead(gPath & "dyn\parts\det_info_s.txt", False)

            For r As Integer = 0 To 4

                BufParts = ""

                BufParts = ReplaceDetailSMF(Buf, r, True)

                cEnc.FileWrite(gPath & "dyn\work\s\parts\det_info" & r & ".txt", BufParts, False)

            Next

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailSMFParts】" & ex.Message)
            Throw ex
        End Try
    End Sub
#End Region

#Region "設定ファイル連動_Theme"

    ''' <summary>
    ''' Loads the theme settings into the theme controls. If DsDesignSet has no Theme table, it
    ''' first adds one with a single default row.
    ''' </summary>
    Private Sub fSet15()


        Try

            ' The default table is added to DsDesignSet itself, not just used locally, so later
            ' reads of "Theme" find it.
            If DsDesignSet.Tables("Theme") Is Nothing Then
                Dim dtTemp As DataTable
                dtTemp = New DataTable
                dtTemp.Columns.Add("backcolor", System.Type.GetType("System.String"))
                dtTemp.Columns.Add("fontcolor", System.Type.GetType("System.String"))
                dtTemp.Columns.Add("bordercolor", System.Type.GetType("System.String"))
                dtTemp.Columns.Add("fontsize", System.Type.GetType("System.Int32"))
                ' Colours are six-character strings without a leading mark, and fontsize is an
                ' Int32. Later code reads only row 0.
                dtTemp.Rows.Add(New Object() {"FFE3E3", "333333", "EE6666", 24})
                dtTemp.TableName = "Theme"
                DsDesignSet.Tables.Add(dtTemp)
            End If

            ' Row 0 must exist. A Theme table that is present but has no rows makes Rows(0) throw,
            ' which is logged and rethrown.
            ccThemeBack.txtColor.Text = DsDesignSet.Tables("Theme").Rows(0).Item("backcolor").ToString
            ccThemeFont.txtColor.Text = DsDesignSet.Tables("Theme").Rows(0).Item("fontcolor").ToString
            ccThemeBorder.txtColor.Text = DsDesignSet.Tables("Theme").Rows(0).Item("bordercolor").ToString

            ' The font size goes through its string form and StringToInt rather than being cast
            ' from the Int32 column.
            nmcThemeFont.Value = StringToInt(DsDesignSet.Tables("Theme").Rows(0).Item("fontsize").ToString)


        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet15】" & ex.Message)
            Throw ex
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Rebuilds the preview for the newly selected tab. Errors are reported with a message box
    ''' instead of being rethrown.
    ''' </summary>
    Private Sub tcSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcSettings.SelectedIndexChanged
        '-概要---------------------------------------------
        ' 選択ページの変更
        '--------------------------------------------------

        Try
            PreviewSet()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【tcSettings_SelectedIndexChanged】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the preview page from the name of the selected tab. Tab names that are not listed
    ''' leave the browser unchanged.
    ''' </summary>
    Private Sub PreviewSet()
        '-概要---------------------------------------------
        ' Preview表示用htmlを書き込み表示
        '--------------------------------------------------
        Dim RawHtml As String = ""
        Dim CurTabName As String = ""

        Try
            ' Matching uses the tab's Name property, so renaming a tab page in the designer
            ' disconnects its preview.
            CurTabName = tcSettings.SelectedTab.Name

            Select Case CurTabName
                Case "tabAll"

                    ' This is the only branch that copies its page without substituting the custom
                    ' footer.
                    RawHtml = cEnc.FileRead(gPath & "dyn\work\head.html", False)

                    cEnc.FileWrite(gPath & "dyn\work\p\head.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\head.html")

                    ccMenuBack.Focus()

                Case "tabLines"

                    ' The footer text is read from txtCustomFooter at the moment the preview is
                    ' built, so typing in it has no effect until the preview is rebuilt.
                    RawHtml = cEnc.FileRead(gPath & "dyn\work\ensen.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\ensen.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\ensen.html")

                    icEnsenTitle.Focus()

                Case "tabCond"

                    RawHtml = cEnc.FileRead(gPath & "dyn\work\search.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\search.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\search.html")

                    icSearchTitle.Focus()

                Case "tabList"

                    RawHtml = cEnc.FileRead(gPath & "dyn\work\list.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\list.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\list.html")

                    icListSearchLink1.Focus()

                Case "tabLeftConsole"

                    ' tabList, tabLeftConsole and tabOther all share list.html and the same output
                    ' copy; only the focused control differs.
                    RawHtml = cEnc.FileRead(gPath & "dyn\work\list.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\list.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\list.html")

                    icSimple1.Focus()

                Case "tabDetail"

                    RawHtml = cEnc.FileRead(gPath & "dyn\work\detail.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\detail.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\detail.html")

                    ccUpperHeadBack.Focus()

                Case "tabDetGroup"

                    RawHtml = cEnc.FileRead(gPath & "dyn\work\detgroup.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\detgroup.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\detgroup.html")

                    icDetCollectSelect1.Focus()

                Case "tabOther"

                    RawHtml = cEnc.FileRead(gPath & "dyn\work\list.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\list.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\list.html")

                    ccPriceFont.Focus()

                Case "tabCustom"

                    ' tabCustom reuses the ensen.html page of tabLines and focuses the footer box
                    ' that it edits.
                    RawHtml = cEnc.FileRead(gPath & "dyn\work\ensen.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\ensen.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\ensen.html")

                    txtCustomFooter.Focus()

                ' The four item tabs hand off to their own reload routines. tabDetailItemsSMF uses
                ' BrowserReLoad14, which writes to dyn\work\s and not to dyn\work\p.
                Case "tabListItems"
                    BrowserReLoad11()
                Case "tabDetailItems"
                    BrowserReLoad12()
                Case "tabListItemsSMF"
                    BrowserReLoad13()
                Case "tabDetailItemsSMF"
                    BrowserReLoad14()
                Case "tabTheme"
                    ' The theme page follows the same read, footer-substitute, write to p and
                    ' navigate pattern as the other plain pages.
                    RawHtml = cEnc.FileRead(gPath & "dyn\work\theme.html", False)

                    RawHtml = Replace(RawHtml, "[[ %custom_footer% ]]", txtCustomFooter.Text)

                    cEnc.FileWrite(gPath & "dyn\work\p\theme.html", RawHtml, False)

                    wbMain.Navigate(gPath & "dyn\work\p\theme.html")

                    ccThemeBack.Focus()
            End Select

        Catch ex As Exception
            cLog.WriteLog("【エラー】【PreviewSet】" & ex.Message)
            Throw ex
        End Try
    End Sub

#Region "設定ストック"


    ''' <summary>
    ''' CssSet runs before the preview is rebuilt, and a failure in either shows the same
    ''' load-error message.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        '-概要---------------------------------------------
        ' Design Set 再読み込み
        '--------------------------------------------------

        Try
            CssSet()

            PreviewSet()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【btnReload_Click】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region


End Class
