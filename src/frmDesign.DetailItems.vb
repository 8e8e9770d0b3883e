' Defines the detail-page part of the design form. CreateItemArrayDet builds five selectable
' item-name lists, one per index 0 to 4. The checked rdbItemSyubetuDet radio button picks an index
' (tar), and the handler rebinds the grids and title controls to that index's tables in
' DsDetailHead, DsDetailItem, DsDetailBottom and DsTitleAnother. The preview takes the HTML
' templates under gPath, fills their "[[ %...% ]]" placeholders from those tables with op False,
' writes the page and navigates wbMain to it. fSave12 writes the four DataSets to XML, then
' renders the top and bottom parts for all five indexes with op True into numbered files.
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills arrDetItem(0..4) with item-name lists. Each list starts with an empty string, then a
    ''' shared sequence of names. The flags gate some names so that each index gets its own subset.
    ''' arrDetItem and arrDetItemCmb must already hold at least five slots, or the indexed
    ''' assignments below throw.
    ''' </summary>
    Private Sub CreateItemArrayDet()
        Dim fHouse As Boolean = False
        Dim fMansion As Boolean = False
        Dim fLand As Boolean = False
        Dim fInvestment As Boolean = False
        Dim fAll As Boolean = False
        Try
            ' Every flag is reset on each pass, so exactly one flag is True per index: i=0 sets
            ' fHouse, 1 fMansion, 2 fLand, 3 fInvestment, 4 fAll.
            For i = 0 To 4
                fHouse = False
                fMansion = False
                fLand = False
                fInvestment = False
                fAll = False
                Select Case i
                    Case 0
                        fHouse = True
                    Case 1
                        fMansion = True
                    Case 2
                        fLand = True
                    Case 3
                        fInvestment = True
                    Case 4
                        fAll = True
                End Select
                ' A new ArrayList replaces any earlier list at this index, so calling this method
                ' again rebuilds the lists instead of appending duplicates.
                arrDetItem(i) = New ArrayList
                arrDetItem(i).Add("")
                arrDetItem(i).Add("物件画像")
                arrDetItem(i).Add("価格")
                arrDetItem(i).Add("物件番号")
                arrDetItem(i).Add("物件コード")
                arrDetItem(i).Add("種目")
                arrDetItem(i).Add("交通")
                arrDetItem(i).Add("経路")
                arrDetItem(i).Add("経路2")
                arrDetItem(i).Add("経路3")
                arrDetItem(i).Add("沿線/駅")
                arrDetItem(i).Add("最寄施設")
                arrDetItem(i).Add("学区")
                arrDetItem(i).Add("沿線")
                arrDetItem(i).Add("駅名")
                arrDetItem(i).Add("バス")
                arrDetItem(i).Add("徒歩")
                arrDetItem(i).Add("車")
                arrDetItem(i).Add("沿線2")
                arrDetItem(i).Add("駅名2")
                arrDetItem(i).Add("バス2")
                arrDetItem(i).Add("徒歩2")
                arrDetItem(i).Add("車2")
                arrDetItem(i).Add("沿線3")
                arrDetItem(i).Add("駅名3")
                arrDetItem(i).Add("バス3")
                arrDetItem(i).Add("徒歩3")
                arrDetItem(i).Add("車3")
                ' Worked example for i=2 (fLand): 消費税 is skipped here, 管理費 and 修繕積立費 are skipped,
                ' 坪単価 is added, and the room and layout names further down are skipped.
                If Not fLand Then
                    arrDetItem(i).Add("消費税")
                End If
                If fMansion Or fAll Then
                    arrDetItem(i).Add("管理費")
                    arrDetItem(i).Add("修繕積立費")
                End If
                If fLand Or fAll Then
                    arrDetItem(i).Add("坪単価")
                End If
                If fInvestment Or fAll Then
                    arrDetItem(i).Add("現状・予想")
                    arrDetItem(i).Add("利回り")
                    arrDetItem(i).Add("年間収入")
                End If
                arrDetItem(i).Add("物件名")
                arrDetItem(i).Add("物件名フリガナ")
                If fMansion Or fAll Then
                    arrDetItem(i).Add("号室")
                End If
                ' Rooms and layout names go to indexes 0, 1 and 4 only; the land index (2) and the
                ' fInvestment index (3) do not get them.
                If fHouse Or fMansion Or fAll Then
                    arrDetItem(i).Add("部屋数")
                    arrDetItem(i).Add("間取")
                    arrDetItem(i).Add("間取詳細")
                End If
                arrDetItem(i).Add("住所1")
                arrDetItem(i).Add("住所2")
                If Not fLand Then
                    arrDetItem(i).Add("西暦築年月")
                    arrDetItem(i).Add("築年数")
                End If
                arrDetItem(i).Add("引渡時期")
                arrDetItem(i).Add("引渡年月")
                arrDetItem(i).Add("現況")
                If fHouse Or fInvestment Or fAll Then
                    arrDetItem(i).Add("地上階")
                    arrDetItem(i).Add("地下階")
                End If
                ' Only index 1 gets 所在階, because fAll is not tested here, so index 4 lacks it even
                ' though it collects most optional groups.
                If fMansion Then
                    arrDetItem(i).Add("所在階")
                End If
                If fMansion Or fInvestment Or fAll Then
                    arrDetItem(i).Add("階建")
                    arrDetItem(i).Add("階/階建")
                End If
                If Not fLand Then
                    arrDetItem(i).Add("駐車場")
                End If
                If fMansion Or fAll Then
                    arrDetItem(i).Add("駐車場月額")
                End If
                If fLand Or fAll Then
                    arrDetItem(i).Add("建築条件")
                End If
                arrDetItem(i).Add("計測方法")
                ' Not fMansion holds for indexes 0, 2, 3 and 4, so every list except index 1 gets
                ' the land-area names.
                If Not fMansion Then
                    arrDetItem(i).Add("土地面積")
                    arrDetItem(i).Add("土地面積(坪)")
                End If
                If fHouse Or fInvestment Or fAll Then
                    arrDetItem(i).Add("建物面積")
                    arrDetItem(i).Add("建物面積(坪)")
                End If
                ' The 専有面積 pair is tested on fMansion alone, so index 4 gets 土地面積 and 建物面積 but not
                ' this pair.
                If fMansion Then
                    arrDetItem(i).Add("専有面積")
                    arrDetItem(i).Add("専有面積(坪)")
                End If
                arrDetItem(i).Add("私道面積")
                If fMansion Or fAll Then
                    arrDetItem(i).Add("バルコニ面積")
                    arrDetItem(i).Add("方向")
                End If
                If Not fMansion Then
                    arrDetItem(i).Add("建ぺい率1")
                    arrDetItem(i).Add("容積率1")
                End If
                arrDetItem(i).Add("用途地域1")
                If Not fMansion Then
                    arrDetItem(i).Add("建ぺい率2")
                    arrDetItem(i).Add("容積率2")
                End If
                arrDetItem(i).Add("用途地域2")
                If Not fMansion Then
                    arrDetItem(i).Add("地目")
                End If
                arrDetItem(i).Add("地勢")
                If Not fLand Then
                    arrDetItem(i).Add("建物構造")
                End If
                If Not fMansion Then
                    arrDetItem(i).Add("都市計画")
                End If
                arrDetItem(i).Add("国土法届出")
                arrDetItem(i).Add("土地権利")
                If Not fMansion Then
                    arrDetItem(i).Add("借地期間年")
                    arrDetItem(i).Add("借地期間月")
                    arrDetItem(i).Add("借地期限年")
                    arrDetItem(i).Add("借地期限月")
                    arrDetItem(i).Add("借地料")
                End If
                ' The grouping is equivalent to fMansion Or fInvestment Or fAll, so 棟総戸数 goes to
                ' indexes 1, 3 and 4.
                If fMansion Or (fInvestment Or fAll) Then
                    arrDetItem(i).Add("棟総戸数")
                End If
                If fMansion Or fAll Then
                    arrDetItem(i).Add("管理組合")
                    arrDetItem(i).Add("管理形態")
                    arrDetItem(i).Add("管理会社")
                    arrDetItem(i).Add("管理人状況")
                End If
                arrDetItem(i).Add("評価点")
                arrDetItem(i).Add("登録日")
                arrDetItem(i).Add("確認日")
                arrDetItem(i).Add("確認予定日")
                arrDetItem(i).Add("特色")
                arrDetItem(i).Add("小学校区")
                arrDetItem(i).Add("小学校距離")
                arrDetItem(i).Add("小学校区(距離)")
                arrDetItem(i).Add("中学校区")
                arrDetItem(i).Add("中学校距離")
                arrDetItem(i).Add("中学校区(距離)")
                arrDetItem(i).Add("取引態様")
                arrDetItem(i).Add("手数料")
                arrDetItem(i).Add("手数料単位")
                arrDetItem(i).Add("メモ")
                arrDetItem(i).Add("バス停種別")
                arrDetItem(i).Add("バス停名")
                arrDetItem(i).Add("バス停手段")
                arrDetItem(i).Add("バス停時間")
                arrDetItem(i).Add("最寄施設距離")
                arrDetItem(i).Add("建築確認番号")
                arrDetItem(i).Add("特記事項")
                If fInvestment Or fAll Then
                    arrDetItem(i).Add("備考")
                End If
                arrDetItem(i).Add("Webコメント")
                arrDetItem(i).Add("区分")
                If Not fMansion Then
                    arrDetItem(i).Add("接道状況")
                End If
                ' The road-frontage block adds four numbered sets of five names each, plus the
                ' 接道(全て) entry, to every index except 1.
                If Not fMansion Then
                    arrDetItem(i).Add("接道(全て)")
                    arrDetItem(i).Add("接道種別1")
                    arrDetItem(i).Add("位置指定1")
                    arrDetItem(i).Add("接道方向1")
                    arrDetItem(i).Add("幅員1")
                    arrDetItem(i).Add("接面1")
                    arrDetItem(i).Add("接道種別2")
                    arrDetItem(i).Add("位置指定2")
                    arrDetItem(i).Add("接道方向2")
                    arrDetItem(i).Add("幅員2")
                    arrDetItem(i).Add("接面2")
                    arrDetItem(i).Add("接道種別3")
                    arrDetItem(i).Add("位置指定3")
                    arrDetItem(i).Add("接道方向3")
                    arrDetItem(i).Add("幅員3")
                    arrDetItem(i).Add("接面3")
                    arrDetItem(i).Add("接道種別4")
                    arrDetItem(i).Add("位置指定4")
                    arrDetItem(i).Add("接道方向4")
                    arrDetItem(i).Add("幅員4")
                    arrDetItem(i).Add("接面4")
                End If
                arrDetItem(i).Add("諸費用(全て)")
                arrDetItem(i).Add("諸費用名1")
                arrDetItem(i).Add("諸費用額1")
                arrDetItem(i).Add("諸費用名2")
                arrDetItem(i).Add("諸費用額2")
                arrDetItem(i).Add("諸費用名3")
                arrDetItem(i).Add("諸費用額3")
                arrDetItem(i).Add("諸費用名4")
                arrDetItem(i).Add("諸費用額4")
                ' Clone makes a separate ArrayList holding the same strings. The combo box bound
                ' to arrDetItemCmb therefore does not share the list instance passed to
                ' ItemColumnSet.
                arrDetItemCmb(i) = arrDetItem(i).Clone
            Next
        Catch ex As Exception
            ' The failure is logged with the method name and rethrown, leaving the caller to
            ' decide how to react.
            cLog.WriteLog("【エラー】【CreateItemArrayDet】" + ex.Message)
            Throw ex
        End Try
    End Sub

    Private Sub grdDetailHead_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDetailHead.CellValueChanged

        Dim grd As DataGridView = CType(sender, DataGridView)

        ' Skips the width recount while Loading is set, so edits made during form setup do not
        ' trigger it.
        If Not Loading Then
            ListWidthCount(875, grd, lblListWidthDet)
        End If
    End Sub

    ''' <summary>
    ''' Builds the preview HTML for the top of the detail page for the index chosen by the radio
    ''' buttons. It fills head and item placeholders with op False, then puts fixed sample text in
    ''' the 種目 and 価格 slots.
    ''' </summary>
    Private Function CreateDetailTop() As String

        Dim text01 As String = ""

        Dim tar As Integer = 0

        Try

            text01 = cEnc.FileRead(gPath + "dyn\parts\detail_top.txt", False)

            ' Select Case True takes the first checked radio button in this order; if none is
            ' checked, tar keeps its initial 0.
            Select Case True
                Case rdbItemSyubetuDet1.Checked
                    tar = 0
                Case rdbItemSyubetuDet2.Checked
                    tar = 1
                Case rdbItemSyubetuDet3.Checked
                    tar = 2
                Case rdbItemSyubetuDet4.Checked
                    tar = 3
                Case rdbItemSyubetuDet5.Checked
                    tar = 4
            End Select

            text01 = ReplaceDetailTopHead(text01, tar)

            text01 = ReplaceDetailTopItem(text01, tar, False)

            ' These two placeholders survive ReplaceDetailTopHead and ReplaceDetailTopItem and get
            ' sample text only in the preview. The saved top parts keep them unreplaced.
            text01 = Replace(text01, "[[ %種目% ]]", "XXXXXXXX")
            text01 = Replace(text01, "[[ %価格% ]]", "0,000万円")

            Return text01

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailTop】" + ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Replaces "[[ %Head{column}-{row}% ]]" with the cell text of the first three rows of
    ''' DsDetailHead table tar, then fills the ClassNo placeholders. The table must have at least
    ''' three rows, or Rows(i) throws.
    ''' </summary>
    Private Function ReplaceDetailTopHead(ByVal text As String, ByVal tar As Integer) As String

        Dim rval As String = text
        Dim citem As String = ""

        Dim i, k, w As Integer

        Try

            For i = 0 To 2

                For k = 0 To DsDetailHead.Tables(tar).Columns.Count - 1
                    citem = ""
                    ' Rows after the first get a "<br>" prefix only when their cell is non-empty.
                    ' Example: row index 1, column index 0 holding "ABC" turns "[[ %Head1-2% ]]"
                    ' into "<br>ABC"; an empty cell turns it into "".
                    If (DsDetailHead.Tables(tar).Rows(i).Item(k).ToString <> "") And i > 0 Then
                        citem = "<br>"
                    End If
                    citem = citem & DsDetailHead.Tables(tar).Rows(i).Item(k).ToString
                    rval = Replace(rval, "[[ %Head" + CStr(k + 1) + "-" + CStr(i + 1) + "% ]]", citem)
                Next

            Next

            For w = 0 To 4
                ' The class number is tar and w+1 written as digits side by side. For example,
                ' tar=2 and w=0 replace "[[ %ClassNo1% ]]" with "21".
                rval = Replace(rval, "[[ %ClassNo" + CStr(w + 1) + "% ]]", CStr(tar) + CStr(w + 1))
            Next

            Return rval

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceDetailTopHead】" + ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Fills the info_head_another slot from row tar of DsTitleAnother, then the "[[
    ''' %Item{column}-{row}% ]]" slots from DsDetailItem table tar, then the text_align slots. Item
    ''' text is passed through FixedKeyDecorate with modes.pc_detail and the op flag given by the
    ''' caller.
    ''' </summary>
    Private Function ReplaceDetailTopItem(ByVal text As String, ByVal tar As Integer, ByVal op As Boolean) As String

        Dim rval As String = text
        Dim citem As String = ""

        Dim i, k, w As Integer

        Try

            citem = ""

            ' Cases: both name and item empty leaves citem "" so the slot is removed; name only
            ' gives a p01_m span; item only gives a p03_m span; both give a p01_m span followed by
            ' a p03 span.
            If Not (DsTitleAnother.Tables(0).Rows(tar).Item("name").ToString = "" And DsTitleAnother.Tables(0).Rows(tar).Item("item").ToString = "") Then

                If DsTitleAnother.Tables(0).Rows(tar).Item("name").ToString <> "" Then
                    citem = "<span class=" + Chr(34) + "p01_m" + Chr(34) + ">" + DsTitleAnother.Tables(0).Rows(tar).Item("name").ToString + "</span>"
                End If
                If DsTitleAnother.Tables(0).Rows(tar).Item("item").ToString <> "" Then
                    If citem <> "" Then
                        citem = citem + "<span class=" + Chr(34) + "p03" + Chr(34) + ">" + FixedKeyDecorate(DsTitleAnother.Tables(0).Rows(tar).Item("item").ToString, modes.pc_detail, op) + "</span>"
                    Else
                        citem = citem + "<span class=" + Chr(34) + "p03_m" + Chr(34) + ">" + FixedKeyDecorate(DsTitleAnother.Tables(0).Rows(tar).Item("item").ToString, modes.pc_detail, op) + "</span>"
                    End If
                End If

            End If

            rval = Replace(rval, "[[ %info_head_another% ]]", citem)

            For i = 0 To 2

                For k = 0 To DsDetailItem.Tables(tar).Columns.Count - 1
                    ' Unlike the head rows, the "<br>" is set first and then dropped again for an
                    ' empty cell, so an empty cell always clears its slot.
                    If i > 0 Then
                        citem = "<br>"
                    Else
                        citem = ""
                    End If
                    If DsDetailItem.Tables(tar).Rows(i).Item(k).ToString <> "" Then
                        citem = citem & FixedKeyDecorate(DsDetailItem.Tables(tar).Rows(i).Item(k).ToString, modes.pc_detail, op)
                    Else
                        citem = ""
                    End If
                    rval = Replace(rval, "[[ %Item" + CStr(k + 1) + "-" + CStr(i + 1) + "% ]]", citem)
                Next

            Next

            ' Row 3 of the item table holds the alignment of the first five columns, so the table
            ' needs at least four rows and five columns. A value other than 左寄せ or 中央 leaves that
            ' "[[ %text_align{n}% ]]" placeholder in the output.
            For w = 0 To 4
                Select Case DsDetailItem.Tables(tar).Rows(3).Item(w).ToString
                    Case "左寄せ"
                        rval = Replace(rval, "[[ %text_align" + CStr(w + 1) + "% ]]", "align_left")
                    Case "中央"
                        rval = Replace(rval, "[[ %text_align" + CStr(w + 1) + "% ]]", "align_center")
                End Select
            Next

            Return rval

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceDetailTopItem】" + ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Builds the preview HTML for the bottom of the detail page, using the same radio-button
    ''' selection and fallback to 0 as CreateDetailTop, with op False.
    ''' </summary>
    Private Function CreateDetailBottom() As String

        Dim text01 As String = ""

        Dim tar As Integer = 0

        Try

            text01 = cEnc.FileRead(gPath + "dyn\parts\detail_bottom.txt", False)

            Select Case True
                Case rdbItemSyubetuDet1.Checked
                    tar = 0
                Case rdbItemSyubetuDet2.Checked
                    tar = 1
                Case rdbItemSyubetuDet3.Checked
                    tar = 2
                Case rdbItemSyubetuDet4.Checked
                    tar = 3
                Case rdbItemSyubetuDet5.Checked
                    tar = 4
            End Select

            text01 = ReplaceDetailBottom(text01, tar, False)

            ' ReplaceDetailBottom always appends a 情報更新日 placeholder. The preview blanks it and
            ' the GoogleMap slot, while the saved bottom parts keep both.
            text01 = Replace(text01, "[[ %GoogleMap% ]]", "")
            text01 = Replace(text01, "[[ %情報更新日% ]]", "")
            Return text01

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailBottom】" + ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Builds the bottom table from the row template detail_bottom_o.txt, one template copy per
    ''' kept row of DsDetailBottom table tar. Columns 0 to 3 hold head1, item1, head2 and item2. The
    ''' result replaces the "[[ %Items% ]]" slot.
    ''' </summary>
    Private Function ReplaceDetailBottom(ByVal text As String, ByVal tar As Integer, ByVal op As Boolean) As String

        Dim rval As String = text

        Dim bord1 As String = ""
        Dim bord2 As String = ""
        Dim bk_m As String = ""

        Dim i As Integer

        Try

            bord1 = cEnc.FileRead(gPath + "dyn\parts\detail_bottom_o.txt", False)

            ' bk_m is the text put in front of a decorated 物件番号 when op is True. tar=1 gives "Bm";
            ' a tar outside 0 to 4 leaves it empty.
            Select Case tar
                Case 0
                    bk_m = "Bk"
                Case 1
                    bk_m = "Bm"
                Case 2
                    bk_m = "Bt"
                Case 3
                    bk_m = "Bz"
                Case 4
                    bk_m = "Bi"
            End Select

            For i = 0 To DsDetailBottom.Tables(tar).Rows.Count - 1

                ' A row is skipped only when both item columns are empty. A row with only item2
                ' set is kept, and its first cell is built from the empty item1 value.
                If Not (DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString = "" And DsDetailBottom.Tables(tar).Rows(i).Item(3).ToString = "") Then

                    ' The template copy is appended first, and the placeholders are then replaced
                    ' in the whole accumulated string. This works because earlier copies no longer
                    ' contain placeholders, so only the new copy changes.
                    bord2 = bord2 + bord1

                    bord2 = Replace(bord2, "[[ %Head1% ]]", "<th>" + DsDetailBottom.Tables(tar).Rows(i).Item(0).ToString + "</th>")

                    ' With no second item, the first item cell spans three columns and the Head2
                    ' and Item2 slots are removed.
                    If DsDetailBottom.Tables(tar).Rows(i).Item(3).ToString = "" Then

                        ' The bk_m prefix is added only when op is True, so the preview (op False)
                        ' never shows it and the saved parts do.
                        If DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString = "物件番号" And op Then
                            bord2 = Replace(bord2, "[[ %Item1% ]]", "<td colspan=" + Chr(34) + "3" + Chr(34) + ">" + bk_m + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString, modes.pc_detail, op) + "</td>")
                        Else
                            bord2 = Replace(bord2, "[[ %Item1% ]]", "<td colspan=" + Chr(34) + "3" + Chr(34) + ">" + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString, modes.pc_detail, op) + "</td>")
                        End If

                        bord2 = Replace(bord2, "[[ %Head2% ]]", "")
                        bord2 = Replace(bord2, "[[ %Item2% ]]", "")

                    Else

                        If DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString = "物件番号" And op Then
                            bord2 = Replace(bord2, "[[ %Item1% ]]", "<td>" + bk_m + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString, modes.pc_detail, op) + "</td>")
                        Else
                            bord2 = Replace(bord2, "[[ %Item1% ]]", "<td>" + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(1).ToString, modes.pc_detail, op) + "</td>")
                        End If

                        bord2 = Replace(bord2, "[[ %Head2% ]]", "<th>" + DsDetailBottom.Tables(tar).Rows(i).Item(2).ToString + "</th>")

                        If DsDetailBottom.Tables(tar).Rows(i).Item(3).ToString = "物件番号" And op Then
                            bord2 = Replace(bord2, "[[ %Item2% ]]", "<td>" + bk_m + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(3).ToString, modes.pc_detail, op) + "</td>")
                        Else
                            bord2 = Replace(bord2, "[[ %Item2% ]]", "<td>" + FixedKeyDecorate(DsDetailBottom.Tables(tar).Rows(i).Item(3).ToString, modes.pc_detail, op) + "</td>")
                        End If

                    End If

                End If

            Next

            ' The update-date placeholder goes after all rows, even when no row was kept, so the
            ' Items slot is never left wholly empty.
            bord2 = bord2 + "[[ %情報更新日% ]]" + vbCrLf

            rval = Replace(rval, "[[ %Items% ]]", bord2)

            Return rval

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceDetailBottom】" + ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Handles all five index radio buttons. It rebinds the detail grids, the title combo and the
    ''' text box to the chosen index, reapplies CSS and rebuilds the preview. Nothing happens while
    ''' Loading is set.
    ''' </summary>
    Private Sub rdbItemSyubetuDet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbItemSyubetuDet1.CheckedChanged, rdbItemSyubetuDet2.CheckedChanged, rdbItemSyubetuDet3.CheckedChanged, rdbItemSyubetuDet5.CheckedChanged, rdbItemSyubetuDet4.CheckedChanged

        Dim tar As Integer = 0

        Try

            If Not Loading Then

                Select Case True
                    Case rdbItemSyubetuDet1.Checked
                        tar = 0
                    Case rdbItemSyubetuDet2.Checked
                        tar = 1
                    Case rdbItemSyubetuDet3.Checked
                        tar = 2
                    Case rdbItemSyubetuDet4.Checked
                        tar = 3
                    Case rdbItemSyubetuDet5.Checked
                        tar = 4
                End Select

                ' The item grid is unbound before ItemColumnSet rebuilds its columns for the new
                ' index, and bound again only afterwards. The head grid is simply rebound.
                grdDetailItem.DataSource = Nothing
                ItemColumnSet(grdDetailItem, arrDetItem, 4, tar)
                grdDetailHead.DataSource = DsDetailHead.Tables(tar)
                grdDetailItem.DataSource = DsDetailItem.Tables(tar)
                ItemComboSet(grdDetailItem, 4)
                RowTitleSet(grdDetailHead, grdDetailItem)

                grdDetailBottom.DataSource = Nothing
                ' The bottom grid follows the same unbind, set columns, rebind order, using the
                ' same arrDetItem lists under the "DetailBottomItem" argument.
                ItemColumnSet(grdDetailBottom, arrDetItem, "DetailBottomItem", 2, tar)
                grdDetailBottom.DataSource = DsDetailBottom.Tables(tar)

                ' Changing stays True only while the combo source and the two title values are
                ' reloaded from row tar of DsTitleAnother. The DataSource is set before Text, so
                ' the text is applied against the new index's list.
                Changing = True
                cmbTitle03.DataSource = arrDetItemCmb(tar)
                txtTitle03.Text = DsTitleAnother.Tables(0).Rows(tar).Item("name").ToString
                cmbTitle03.Text = DsTitleAnother.Tables(0).Rows(tar).Item("item").ToString
                Changing = False

                ' CssSet runs before BrowserReLoad12, so the page is rebuilt after the grids and
                ' title controls show the new index.
                CssSet()

                BrowserReLoad12()

            End If

        Catch ex As Exception
            ' This handler is called by the form rather than by other methods here, so the error
            ' is logged and shown in a message box instead of being rethrown.
            cLog.WriteLog("【エラー】【rdbItemSyubetuDet_CheckedChanged】" + ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the preview page. It reads dyn\work\pc_detail.html, inserts the top and bottom
    ''' HTML, writes the result to dyn\work\p\pc_detail.html and navigates wbMain there. The source
    ''' file is only read, so its placeholders are still present on the next reload.
    ''' </summary>
    Private Sub BrowserReLoad12()

        Dim dtxt As String = ""

        Try

            dtxt = cEnc.FileRead(gPath + "dyn\work\pc_detail.html", False)

            dtxt = Replace(dtxt, "[[ %detail_top% ]]", CreateDetailTop())
            dtxt = Replace(dtxt, "[[ %detail_bottom% ]]", CreateDetailBottom())

            cEnc.FileWrite(gPath + "dyn\work\p\pc_detail.html", dtxt, False)

            wbMain.Navigate(gPath + "dyn\work\p\pc_detail.html")

            ' Focus goes back to the head grid after navigation.
            grdDetailHead.Focus()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【BrowserReLoad12】" + ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Saves the detail design: it commits the item grid, writes the four DataSets, then
    ''' regenerates the published top and bottom parts for all five indexes from the saved data.
    ''' </summary>
    Private Sub fSave12()

        Try

            ' Commits a pending edit in grdDetailItem to its DataTable, so an unfinished cell edit
            ' is included in the XML and parts written below; the other grids are not committed
            ' here.
            grdDetailItem.CommitEdit(DataGridViewDataErrorContexts.Commit)

            ' WriteSchema stores the table schema with the data in each XML file.
            DsDetailHead.WriteXml(gPath + "dyn\DetailHead.xml", XmlWriteMode.WriteSchema)
            DsDetailItem.WriteXml(gPath + "dyn\DetailItem.xml", XmlWriteMode.WriteSchema)
            DsDetailBottom.WriteXml(gPath + "dyn\DetailBottom.xml", XmlWriteMode.WriteSchema)

            DsTitleAnother.WriteXml(gPath + "dyn\TitleAnother.xml", XmlWriteMode.WriteSchema)

            CreateDetailTopParts()

            CreateDetailBottomParts()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSave12】" + ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Renders detail_top.txt once per index 0 to 4 with op True into detail_top0.txt to
    ''' detail_top4.txt. Unlike the preview, the 種目 and 価格 placeholders are left in place.
    ''' </summary>
    Private Sub CreateDetailTopParts()

        Dim text01 As String = ""
        Dim text02 As String = ""

        Try

            text01 = cEnc.FileRead(gPath + "dyn\parts\detail_top.txt", False)

            For i = 0 To 4

                text02 = ""

                text02 = ReplaceDetailTopHead(text01, i)

                text02 = ReplaceDetailTopItem(text02, i, True)

                cEnc.FileWrite(gPath + "dyn\work\p\parts\detail_top" + CStr(i) + ".txt", text02, False)

            Next

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailTopParts】" + ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Renders detail_bottom.txt once per index with op True into detail_bottom0.txt to
    ''' detail_bottom4.txt, keeping the GoogleMap and 情報更新日 placeholders and adding the bk_m prefix
    ''' on 物件番号 items.
    ''' </summary>
    Private Sub CreateDetailBottomParts()

        Dim text01 As String = ""
        Dim text02 As String = ""

        Try

            text01 = cEnc.FileRead(gPath + "dyn\parts\detail_bottom.txt", False)

            For i = 0 To 4

                text02 = ""
                text02 = ReplaceDetailBottom(text01, i, True)

                cEnc.FileWrite(gPath + "dyn\work\p\parts\detail_bottom" + CStr(i) + ".txt", text02, False)

            Next

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateDetailBottomParts】" + ex.Message)
            Throw ex
        End Try

    End Sub

End Class
