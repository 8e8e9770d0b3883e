' Builds and saves the list layouts for the station section of the design form, one layout for
' each of five property types, and starts the matching detail page. fSet13 loads the saved layout
' from ListItemSMF.xml or creates five default tables, binds the grid to table 0, and fills
' arrListItemSMF with the field keys each type may choose; those arrays must exist before
' ItemColumnSet runs. Choosing a type radio rebinds the grid to that type's table and calls
' BrowserReLoad13, which fills the list template through CreateListSMF and ReplaceListSMF and
' shows the result in wbMain. fSave13 writes the tables back to XML and then writes one filled
' part file per type. fSet14 repeats the loading steps for the detail grid.
Imports System.IO

Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    ''共通項目-------------------------------------------------------------

    '---------------------------------------------------------------------------------
    '   氏名等入力-14.沿線駅
    '---------------------------------------------------------------------------------

    Private Sub fSet13()
        ' Loads the list page: restores the heading sync flag, labels the five type radios, loads
        ' or creates the layout tables, and prepares the grid with type 0 selected. Any error is
        ' logged under this method's name and rethrown to the caller.
        Try
            'ロード処理
            If DsDesignState.Tables(DesignState).Columns("headsync_smf") Is Nothing Then
                ' A state table that lacks this column gets it added, and row 0 is set to "True",
                ' so the heading sync box starts checked. Row 0 of the state table must already
                ' exist.
                DsDesignState.Tables(DesignState).Columns.Add("headsync_smf", System.Type.GetType("System.String"))
                DsDesignState.Tables(DesignState).Rows(0)("headsync_smf") = "True"
            End If
            ' Visual Basic's implicit conversion turns the stored string into a Boolean, so it
            ' must read "True" or "False"; any other text makes the conversion throw.
            chkSyncHead3.Checked = DsDesignState.Tables(DesignState).Rows(0)("headsync_smf").ToString

            ' DtSyubetu needs at least five rows here; with fewer, the row lookup throws and the
            ' whole load fails through the Catch below.
            If Not DtSyubetu Is Nothing Then
                rdbItemSyubetuS1.Text = DtSyubetu.Rows(0).Item("種別").ToString
                rdbItemSyubetuS2.Text = DtSyubetu.Rows(1).Item("種別").ToString
                rdbItemSyubetuS3.Text = DtSyubetu.Rows(2).Item("種別").ToString
                rdbItemSyubetuS4.Text = DtSyubetu.Rows(3).Item("種別").ToString
                rdbItemSyubetuS5.Text = DtSyubetu.Rows(4).Item("種別").ToString
            End If
            ' Selecting the first radio keeps the selection in step with table 0, which the grid
            ' is bound to below.
            rdbItemSyubetuS1.Checked = True

            ' Turned off so that only the designer-defined columns appear; the DataPropertyName
            ' assignments below then bind each one to the table column of the same name.
            grdListItemSMF.AutoGenerateColumns = False

            ' The rest of this code addresses Tables(0) through Tables(4), so a saved file must
            ' hold all five tables, which fSave13 writes from the whole dataset.
            If System.IO.File.Exists(gPath & "dyn\ListItemSMF.xml") Then
                DsListItemSMF.ReadXml(gPath & "dyn\ListItemSMF.xml")
            Else
                DsListItemSMF.DataSetName = ListItemSMF
                InitItemTableSMF()
            End If

            grdListItemSMF.DataSource = DsListItemSMF.Tables(0)

            grdListItemSMF.Columns("smfListName1").DataPropertyName = "smfListName1"
            grdListItemSMF.Columns("smfListItem1").DataPropertyName = "smfListItem1"
            grdListItemSMF.Columns("smfListName2").DataPropertyName = "smfListName2"
            grdListItemSMF.Columns("smfListItem2").DataPropertyName = "smfListItem2"
            grdListItemSMF.Columns("smfListName3").DataPropertyName = "smfListName3"
            grdListItemSMF.Columns("smfListItem3").DataPropertyName = "smfListItem3"
            grdListItemSMF.Columns("smfListName4").DataPropertyName = "smfListName4"
            grdListItemSMF.Columns("smfListItem4").DataPropertyName = "smfListItem4"

            grdListItemSMF.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            ' Must run before ItemColumnSet, which receives arrListItemSMF; the final argument 0
            ' is the type index and matches the bound table 0.
            CreateItemArrayListSMF()

            ItemColumnSet(grdListItemSMF, arrListItemSMF, "smfListItem", 4, 0)

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet13】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the five default layout tables, one per type index, named from ListItemSMF plus the
    ''' index. Each table has eight text columns in name/item pairs: an even column holds literal
    ''' label text and the odd column after it holds a field key, which ReplaceListSMF later
    ''' decorates. Each row is one line of a list entry.
    ''' </summary>
    Private Sub InitItemTableSMF()
        Dim dtTable As DataTable
        Dim i As Integer
        Try
            For i = 0 To 4
                dtTable = New DataTable
                dtTable.TableName = ListItemSMF & i
                dtTable.Columns.Add("smfListName1")
                dtTable.Columns.Add("smfListItem1")
                dtTable.Columns.Add("smfListName2")
                dtTable.Columns.Add("smfListItem2")
                dtTable.Columns.Add("smfListName3")
                dtTable.Columns.Add("smfListItem3")
                dtTable.Columns.Add("smfListName4")
                dtTable.Columns.Add("smfListItem4")

                Select Case i
                    Case 0 '売買物件
                        dtTable.Rows.Add("価格：", "価格", "", "", "", "", "", "")
                        dtTable.Rows.Add("間取：", "間取", "　構造：", "建物構造", "", "", "", "")
                        dtTable.Rows.Add("築年月：", "西暦築年月", "", "", "", "", "", "")
                        dtTable.Rows.Add("", "沿線", "・", "駅名", "：", "経路", "", "")
                    Case 1 '売買マンション
                        dtTable.Rows.Add("価格：", "価格", "", "", "", "", "", "")
                        dtTable.Rows.Add("間取：", "間取", "　面積：", "専有面積", "", "", "", "")
                        dtTable.Rows.Add("築年月：", "西暦築年月", "", "", "", "", "", "")
                        dtTable.Rows.Add("", "沿線", "・", "駅名", "：", "経路", "", "")
                    Case 2 '売買土地
                        dtTable.Rows.Add("価格：", "価格", "", "", "", "", "", "")
                        dtTable.Rows.Add("面積：", "土地面積", "", "", "", "", "", "")
                        dtTable.Rows.Add("地目：", "地目", "　建ぺい率：", "建ぺい率1", "", "", "", "")
                        dtTable.Rows.Add("", "沿線", "・", "駅名", "：", "経路", "", "")
                    Case 3, 4 '賃貸物件、賃貸事業用
                        dtTable.Rows.Add("価格：", "価格", "", "", "", "", "", "")
                        dtTable.Rows.Add("利回り：", "利回り", "　構造：", "建物構造", "", "", "", "")
                        dtTable.Rows.Add("築年月：", "西暦築年月", "", "", "", "", "", "")
                        dtTable.Rows.Add("", "沿線", "・", "駅名", "：", "経路", "", "")
                End Select
                ' Tables are added in loop order, so each dataset index equals the type index that
                ' the radios select.
                DsListItemSMF.Tables.Add(dtTable)
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitItemTableSMF】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds, for each type index 0 to 4, the ordered list of field keys offered for the item
    ''' columns of that type's grid. Each list starts from a shared set, adds or drops fields
    ''' according to the flag for its index, and ends with the shared cost entries. The order of the
    ''' Add calls is the order of the resulting list.
    ''' </summary>
    Private Sub CreateItemArrayListSMF()
        Dim fHouse As Boolean = False
        Dim fMansion As Boolean = False
        Dim fLand As Boolean = False
        Dim fInvestment As Boolean = False
        Dim fAll As Boolean = False
        Dim i As Integer

        Try
            ' Exactly one flag is set per index, and all are reset on each pass. Index 4 (fAll)
            ' gets most optional fields, but not those gated only on fMansion, such as 所在階 and 専有面積.
            ' It still gets every fMansion = False field, such as 土地面積 and 建ぺい率1.
            For i = 0 To 4

                fHouse = False
                fMansion = False
                fLand = False
                fInvestment = False
                fAll = False

                Select Case i
                    Case 0 '売買物件
                        fHouse = True
                    Case 1 '売買マンション
                        fMansion = True
                    Case 2 '売買土地
                        fLand = True
                    Case 3 '賃貸物件
                        fInvestment = True
                    Case 4 '項目多数考慮タイプ
                        fAll = True
                End Select

                ' A fresh list replaces any earlier one, so a second call rebuilds the lists
                ' rather than appending to them. The leading empty string matches the blank item
                ' cells in the default tables.
                arrListItemSMF(i) = New ArrayList
                arrListItemSMF(i).Add("")
                arrListItemSMF(i).Add("物件画像")
                arrListItemSMF(i).Add("価格")
                arrListItemSMF(i).Add("物件番号")
                arrListItemSMF(i).Add("物件コード")
                arrListItemSMF(i).Add("種目")
                arrListItemSMF(i).Add("選択経路")
                arrListItemSMF(i).Add("選択沿線")
                arrListItemSMF(i).Add("選択駅")
                arrListItemSMF(i).Add("選択駅バス")
                arrListItemSMF(i).Add("選択駅徒歩")
                arrListItemSMF(i).Add("選択駅車")
                arrListItemSMF(i).Add("経路")
                arrListItemSMF(i).Add("経路2")
                arrListItemSMF(i).Add("経路3")
                arrListItemSMF(i).Add("沿線")
                arrListItemSMF(i).Add("駅名")
                arrListItemSMF(i).Add("バス")
                arrListItemSMF(i).Add("徒歩")
                arrListItemSMF(i).Add("車")
                arrListItemSMF(i).Add("沿線2")
                arrListItemSMF(i).Add("駅名2")
                arrListItemSMF(i).Add("バス2")
                arrListItemSMF(i).Add("徒歩2")
                arrListItemSMF(i).Add("車2")
                arrListItemSMF(i).Add("沿線3")
                arrListItemSMF(i).Add("駅名3")
                arrListItemSMF(i).Add("バス3")
                arrListItemSMF(i).Add("徒歩3")
                arrListItemSMF(i).Add("車3")
                ' Index 2 (fLand) leaves out 消費税, 西暦築年月, 築年数, 駐車場 and 建物構造.
                If fLand = False Then
                    arrListItemSMF(i).Add("消費税")
                End If
                ' Example: indexes 1 and 4 get 管理費 and 修繕積立費, and indexes 0, 2 and 3 do not.
                If fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("管理費")
                    arrListItemSMF(i).Add("修繕積立費")
                End If
                If fLand = True Or fAll = True Then
                    arrListItemSMF(i).Add("坪単価")
                End If
                If fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("現状・予想")
                    arrListItemSMF(i).Add("利回り")
                    arrListItemSMF(i).Add("年間収入")
                End If
                arrListItemSMF(i).Add("物件名")
                arrListItemSMF(i).Add("物件名フリガナ")
                If fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("号室")
                End If
                ' Index 2 is the only one that gets none of 部屋数, 間取 and 間取詳細, because land sets
                ' none of these three flags.
                If fHouse = True Or fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("部屋数")
                    arrListItemSMF(i).Add("間取")
                    arrListItemSMF(i).Add("間取詳細")
                End If
                arrListItemSMF(i).Add("住所1")
                arrListItemSMF(i).Add("住所2")
                If fLand = False Then
                    arrListItemSMF(i).Add("西暦築年月")
                    arrListItemSMF(i).Add("築年数")
                End If
                arrListItemSMF(i).Add("現況")
                ' 地上階 and 地下階 go to indexes 0, 3 and 4, while 所在階 below goes to index 1 alone.
                If fHouse = True Or fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("地上階")
                    arrListItemSMF(i).Add("地下階")
                End If
                If fMansion = True Then
                    arrListItemSMF(i).Add("所在階")
                End If
                ' 階建 and 階/階建 go to indexes 1, 3 and 4.
                If fMansion = True Or fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("階建")
                    arrListItemSMF(i).Add("階/階建")
                End If
                If fLand = False Then
                    arrListItemSMF(i).Add("駐車場")
                End If
                If fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("駐車場月額")
                End If
                If fLand = True Or fAll = True Then
                    arrListItemSMF(i).Add("建築条件")
                End If
                arrListItemSMF(i).Add("計測方法")
                ' fMansion = False covers every index except 1.
                If fMansion = False Then
                    arrListItemSMF(i).Add("土地面積")
                    arrListItemSMF(i).Add("土地面積(坪)")
                End If
                ' Building area goes to indexes 0, 3 and 4, and 専有面積 below goes only to index 1,
                ' so each index except 2 gets exactly one of the two area groups.
                If fHouse = True Or fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("建物面積")
                    arrListItemSMF(i).Add("建物面積(坪)")
                End If
                If fMansion = True Then
                    arrListItemSMF(i).Add("専有面積")
                    arrListItemSMF(i).Add("専有面積(坪)")
                End If
                arrListItemSMF(i).Add("私道面積")
                If fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("バルコニ面積")
                    arrListItemSMF(i).Add("方向")
                End If
                If fMansion = False Then
                    arrListItemSMF(i).Add("建ぺい率1")
                    arrListItemSMF(i).Add("容積率1")
                End If
                arrListItemSMF(i).Add("用途地域1")
                If fMansion = False Then
                    arrListItemSMF(i).Add("建ぺい率2")
                    arrListItemSMF(i).Add("容積率2")
                End If
                arrListItemSMF(i).Add("用途地域2")
                If fMansion = False Then
                    arrListItemSMF(i).Add("地目")
                End If
                If fLand = False Then
                    arrListItemSMF(i).Add("建物構造")
                End If
                If fMansion = False Then
                    arrListItemSMF(i).Add("都市計画")
                End If
                arrListItemSMF(i).Add("国土法届出")
                arrListItemSMF(i).Add("土地権利")
                If fMansion = False Then
                    arrListItemSMF(i).Add("借地期間年")
                    arrListItemSMF(i).Add("借地期間月")
                    arrListItemSMF(i).Add("借地期限年")
                    arrListItemSMF(i).Add("借地期限月")
                    arrListItemSMF(i).Add("借地料")
                End If
                If fMansion = True Or fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("棟総戸数")
                End If
                If fMansion = True Or fAll = True Then
                    arrListItemSMF(i).Add("管理組合")
                    arrListItemSMF(i).Add("管理形態")
                    arrListItemSMF(i).Add("管理会社")
                    arrListItemSMF(i).Add("管理人状況")
                End If
                arrListItemSMF(i).Add("登録日")
                arrListItemSMF(i).Add("確認日")
                arrListItemSMF(i).Add("確認予定日")
                arrListItemSMF(i).Add("特色")
                arrListItemSMF(i).Add("小学校区")
                arrListItemSMF(i).Add("中学校区")
                arrListItemSMF(i).Add("取引態様")
                arrListItemSMF(i).Add("手数料")
                arrListItemSMF(i).Add("手数料単位")
                arrListItemSMF(i).Add("メモ")
                arrListItemSMF(i).Add("バス停種別")
                arrListItemSMF(i).Add("バス停名")
                arrListItemSMF(i).Add("バス停手段")
                arrListItemSMF(i).Add("バス停時間")
                arrListItemSMF(i).Add("最寄施設距離")
                arrListItemSMF(i).Add("建築確認番号")
                arrListItemSMF(i).Add("特記事項")
                ' 備考 is offered only for indexes 3 and 4.
                If fInvestment = True Or fAll = True Then
                    arrListItemSMF(i).Add("備考")
                End If
                arrListItemSMF(i).Add("Webコメント")
                arrListItemSMF(i).Add("携帯Webコメント")
                arrListItemSMF(i).Add("区分")
                If fMansion = False Then
                    arrListItemSMF(i).Add("接道状況")
                End If

                ' These are four road-frontage groups of five keys each, 20 keys in all, added for
                ' every index but 1.
                If fMansion = False Then
                    arrListItemSMF(i).Add("接道種別1")
                    arrListItemSMF(i).Add("位置指定1")
                    arrListItemSMF(i).Add("接道方向1")
                    arrListItemSMF(i).Add("幅員1")
                    arrListItemSMF(i).Add("接面1")
                    arrListItemSMF(i).Add("接道種別2")
                    arrListItemSMF(i).Add("位置指定2")
                    arrListItemSMF(i).Add("接道方向2")
                    arrListItemSMF(i).Add("幅員2")
                    arrListItemSMF(i).Add("接面2")
                    arrListItemSMF(i).Add("接道種別3")
                    arrListItemSMF(i).Add("位置指定3")
                    arrListItemSMF(i).Add("接道方向3")
                    arrListItemSMF(i).Add("幅員3")
                    arrListItemSMF(i).Add("接面3")
                    arrListItemSMF(i).Add("接道種別4")
                    arrListItemSMF(i).Add("位置指定4")
                    arrListItemSMF(i).Add("接道方向4")
                    arrListItemSMF(i).Add("幅員4")
                    arrListItemSMF(i).Add("接面4")
                End If

                ' Every index ends with the same four cost name and amount pairs.
                arrListItemSMF(i).Add("諸費用名1")
                arrListItemSMF(i).Add("諸費用額1")
                arrListItemSMF(i).Add("諸費用名2")
                arrListItemSMF(i).Add("諸費用額2")
                arrListItemSMF(i).Add("諸費用名3")
                arrListItemSMF(i).Add("諸費用額3")
                arrListItemSMF(i).Add("諸費用名4")
                arrListItemSMF(i).Add("諸費用額4")

            Next

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateItemArrayListSMF】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Produces the preview HTML for one list entry. It reads the entry template, fills the Item
    ''' markers from the selected type's table, and then swaps the remaining fixed markers for
    ''' sample content. BrowserReLoad13 inserts the result into the preview page.
    ''' </summary>
    Private Function CreateListSMF() As String
        Dim txt As String = ""

        ' itemIndex stays 0 if no radio is checked; otherwise Select Case True takes the first
        ' checked radio, in order S1 to S5.
        Dim itemIndex As Integer = 0
        Try
            '項目一覧読込
            txt = cEnc.FileRead(gPath & "dyn\parts\eki_info_s.txt", False)

            '項目一覧置き換え
            Select Case True
                Case rdbItemSyubetuS1.Checked
                    itemIndex = 0
                Case rdbItemSyubetuS2.Checked
                    itemIndex = 1
                Case rdbItemSyubetuS3.Checked
                    itemIndex = 2
                Case rdbItemSyubetuS4.Checked
                    itemIndex = 3
                Case rdbItemSyubetuS5.Checked
                    itemIndex = 4
            End Select

            ' op is False for the preview, while CreateListSMFParts passes True for the saved part
            ' files.
            txt = ReplaceListSMF(txt, itemIndex, False)

            ' These replacements run after ReplaceListSMF, so they also catch any of these markers
            ' that the filled items contain. The preview shows XXXXXXXX for line, station, room
            ' count and layout, and a fixed sample image in place of the photo.
            txt = Replace(txt, "[[ %Detail_Link% ]]", "")
            txt = Replace(txt, "[[ %沿線% ]]", "XXXXXXXX")
            txt = Replace(txt, "[[ %駅名% ]]", "XXXXXXXX")
            txt = Replace(txt, "[[ %部屋数% ]]", "XXXXXXXX")
            txt = Replace(txt, "[[ %間取% ]]", "XXXXXXXX")
            txt = Replace(txt, "[[ %物件画像% ]]", "<img src=""./images/now_printing.png"" style=""width: 80px; height: 60px;"" alt=""物件写真"" title=""物件写真"">")
            txt = Replace(txt, "[[ %Arrow_Class% ]]", "link_arrow")
            txt = Replace(txt, "[[ %物件状態% ]]", "")

            CreateListSMF = txt

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListSMF】" & ex.Message)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Replaces each marker "[[ %Item{row}-{column}% ]]" in text with the cell at that row and
    ''' column of table tar, with both numbers counted from 1. Cells at column indexes 1, 3, 5 and 7
    ''' hold field keys and pass through FixedKeyDecorate with mode smf_list and the op flag; other
    ''' cells are copied as literal text, and an empty cell removes its marker. Example: row 0,
    ''' column 1 holding 価格 replaces "[[ %Item1-2% ]]" with the decorated 価格. Markers for rows or
    ''' columns the table lacks stay in the text.
    ''' </summary>
    Private Function ReplaceListSMF(ByVal text As String, ByVal tar As Integer, ByVal op As Boolean) As String
        Dim txtItem As String = text
        Dim tItem As String = ""

        Dim x, y As Integer

        Try
            For x = 0 To DsListItemSMF.Tables(tar).Rows.Count - 1
                For y = 0 To DsListItemSMF.Tables(tar).Columns.Count - 1
                    If DsListItemSMF.Tables(tar).Rows(x)(y).ToString <> "" Then
                        ' The odd/even split relies on the name/item alternation of the eight
                        ' columns created by InitItemTableSMF.
                        If y = 1 Or y = 3 Or y = 5 Or y = 7 Then
                            tItem = FixedKeyDecorate(DsListItemSMF.Tables(tar).Rows(x)(y).ToString, modes.smf_list, op)
                        Else
                            tItem = DsListItemSMF.Tables(tar).Rows(x)(y).ToString
                        End If
                    Else
                        tItem = ""
                    End If
                    txtItem = Replace(txtItem, "[[ %Item" & x + 1 & "-" & y + 1 & "% ]]", tItem)
                Next
            Next
            ReplaceListSMF = txtItem

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceListSMF】" & ex.Message)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs when the check state of any of the five type radios changes, but does nothing while
    ''' Loading is True. It rebinds the grid to the checked type's table, rebuilds the item columns
    ''' from that type's key list, and refreshes the preview. The radio losing its check raises this
    ''' event as well as the one gaining it, and each run reads whichever radio is checked at that
    ''' moment. Errors are logged and shown in a message box instead of being rethrown.
    ''' </summary>
    Private Sub rdbItemSyubetuS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
rdbItemSyubetuS1.CheckedChanged, rdbItemSyubetuS2.CheckedChanged, rdbItemSyubetuS3.CheckedChanged, rdbItemSyubetuS5.CheckedChanged, rdbItemSyubetuS4.CheckedChanged

        Dim itemIndex As Integer = 0

        Try
            If Loading = False Then
                Select Case True
                    Case rdbItemSyubetuS1.Checked
                        itemIndex = 0
                    Case rdbItemSyubetuS2.Checked
                        itemIndex = 1
                    Case rdbItemSyubetuS3.Checked
                        itemIndex = 2
                    Case rdbItemSyubetuS4.Checked
                        itemIndex = 3
                    Case rdbItemSyubetuS5.Checked
                        itemIndex = 4
                End Select
                ' Grid edits live in the bound table, so switching types keeps the unsaved edits
                ' of other types in DsListItemSMF until fSave13 writes them.
                grdListItemSMF.DataSource = DsListItemSMF.Tables(itemIndex)

                ItemColumnSet(grdListItemSMF, arrListItemSMF, "smfListItem", 4, itemIndex)

                BrowserReLoad13()

            End If
        Catch ex As Exception
            cLog.WriteLog("【エラー】【rdbItemSyubetuS_CheckedChanged】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the preview page and shows it. It reads smf_list.html from the work folder, puts the
    ''' output of CreateListSMF at "[[ %list_item% ]]", writes the result under work\s, and
    ''' navigates wbMain to that copy. Writing to a separate file leaves the source page with its
    ''' marker for the next reload. Focus returns to the grid afterwards.
    ''' </summary>
    Private Sub BrowserReLoad13()
        Dim txt As String = ""

        Try
            txt = cEnc.FileRead(gPath & "dyn\work\smf_list.html", False)

            txt = Replace(txt, "[[ %list_item% ]]", CreateListSMF)

            cEnc.FileWrite(gPath & "dyn\work\s\smf_list.html", txt, False)
            wbMain.Navigate(gPath & "dyn\work\s\smf_list.html")

            grdListItemSMF.Focus()

        Catch ex As Exception
            cLog.WriteLog("【エラー】【BrowserReLoad13】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the list page. It commits any cell edit still open in the grid so the file includes
    ''' it, and writes all tables with their schema so fSet13 can read them back with their names
    ''' and columns. It then regenerates the part files for all five types.
    ''' </summary>
    Private Sub fSave13()
        Try
            grdListItemSMF.CommitEdit(DataGridViewDataErrorContexts.Commit)

            DsListItemSMF.WriteXml(gPath & "dyn\ListItemSMF.xml", XmlWriteMode.WriteSchema)

            'ブラウザ出力用パーツの作成
            CreateListSMFParts()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSave13】" & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Writes eki_info0.txt to eki_info4.txt under work\s\parts, one per type index, each being the
    ''' entry template filled by ReplaceListSMF with op True. Unlike the preview, the fixed markers
    ''' such as those for line and station are left in place. Every type is written, whichever radio
    ''' is selected.
    ''' </summary>
    Private Sub CreateListSMFParts()
        Dim txt As String = ""
        Dim partText As String = ""
        Dim i As Integer
        Try
            txt = cEnc.FileRead(gPath & "dyn\parts\eki_info_s.txt", False)

            For i = 0 To 4
                partText = ""
                partText = ReplaceListSMF(txt, i, True)
                cEnc.FileWrite(gPath & "dyn\work\s\parts\eki_info" & i & ".txt", partText, False)
            Next

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListSMFParts】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '---------------------------------------------------------------------------------
    '   氏名等入力-15.沿線駅詳細
    '---------------------------------------------------------------------------------

    Private Sub fSet14()
        ' Loads the detail page the same way fSet13 loads the list page. It restores the detail
        ' heading sync flag, labels the detail type radios, loads DetailItemSMF.xml or builds
        ' defaults, binds the grid to table 0 through two columns, builds arrDetItemSMF, and sets
        ' up the item column. Errors are logged and rethrown.
        Try
            'ロード処理
            If DsDesignState.Tables(DesignState).Columns("headsync_det_smf") Is Nothing Then
                ' Uses the same defaulting as the list page: a missing column is added with
                ' "True", and the checkbox gets its value through the implicit string-to-Boolean
                ' conversion.
                DsDesignState.Tables(DesignState).Columns.Add("headsync_det_smf", System.Type.GetType("System.String"))
                DsDesignState.Tables(DesignState).Rows(0)("headsync_det_smf") = "True"
            End If
            chkSyncHead4.Checked = DsDesignState.Tables(DesignState).Rows(0)("headsync_det_smf").ToString

            If Not DtSyubetu Is Nothing Then
                rdbItemSyubetuDetS1.Text = DtSyubetu.Rows(0).Item("種別").ToString
                rdbItemSyubetuDetS2.Text = DtSyubetu.Rows(1).Item("種別").ToString
                rdbItemSyubetuDetS3.Text = DtSyubetu.Rows(2).Item("種別").ToString
                rdbItemSyubetuDetS4.Text = DtSyubetu.Rows(3).Item("種別").ToString
                rdbItemSyubetuDetS5.Text = DtSyubetu.Rows(4).Item("種別").ToString
            End If
            rdbItemSyubetuDetS1.Checked = True


            grdDetailItemSMF.AutoGenerateColumns = False

            If System.IO.File.Exists(gPath & "dyn\DetailItemSMF.xml") Then
                DsDetailItemSMF.ReadXml(gPath & "dyn\DetailItemSMF.xml")
            Else
                DsDetailItemSMF.DataSetName = DetailItemSMF
                InitItemTableDetSMF()
            End If

            grdDetailItemSMF.DataSource = DsDetailItemSMF.Tables(0)

            grdDetailItemSMF.Columns("smfDetailName").DataPropertyName = "smfDetailName"
            grdDetailItemSMF.Columns("smfDetailItem").DataPropertyName = "smfDetailItem"

            grdDetailItemSMF.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            CreateItemArrayDetSMF()

            ' Must follow CreateItemArrayDetSMF, which fills the arrDetItemSMF array passed here.
            ItemColumnSet(grdDetailItemSMF, arrDetItemSMF, "smfDetailItem", 0)

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet14】" & ex.Message)
            Throw ex
        End Try
    End Sub

End Class
