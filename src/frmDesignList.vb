' Sets up the list-design canvas of the form and builds HTML preview fragments from it. fSet11
' loads the header layouts and item layouts for five property types, either from saved XML under
' gPath or from built-in defaults. It binds the first table of each to grdListHead and grdListItem
' and fills the per-type choice lists in arrItem and arrAlign that the item grid's columns use.
' CreateListHead and CreateListItem later read template files and pick a table index from
' whichever rdbItemSyubetu radio is checked. That index only lines up because InitHeadTable,
' InitItemTable and CreateItemArray all use the same 0 to 4 type order. Every method logs failures
' through cLog with its own name before rethrowing.
Imports System.IO
Imports Microsoft.VisualBasic
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

#Region "リスト設定"
    ''' <summary>
    ''' キャンバス11：リスト設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub fSet11()
        Try
            If DsDesignState.Tables(DesignState) Is Nothing Then
                Dim dt As New DataTable
                dt.TableName = DesignState
                dt.Columns.Add("headsync", Type.GetType("System.String"))
                dt.Rows.Add("True")
                DsDesignState.Tables.Add(dt)
            End If
            chkSyncHead.Checked = CBool(DsDesignState.Tables(DesignState).Rows(0)("headsync").ToString)

            ' This assumes DtSyubetu has at least five rows; with fewer, the Rows index throws and
            ' the whole setup stops in the Catch.
            If DtSyubetu IsNot Nothing Then
                rdbItemSyubetu1.Text = DtSyubetu.Rows(0)("種別").ToString
                rdbItemSyubetu2.Text = DtSyubetu.Rows(1)("種別").ToString
                rdbItemSyubetu3.Text = DtSyubetu.Rows(2)("種別").ToString
                rdbItemSyubetu4.Text = DtSyubetu.Rows(3)("種別").ToString
                rdbItemSyubetu5.Text = DtSyubetu.Rows(4)("種別").ToString
            End If
            ' Radio 1 is always selected on entry, so type index 0 is what CreateListHead and
            ' CreateListItem use until the user changes it, and it matches Tables(0) bound below.
            rdbItemSyubetu1.Checked = True


            '項目行設定
            grdListHead.AutoGenerateColumns = False
            ' A saved layout replaces the defaults completely; the defaults are built only when
            ' the file is missing.
            If File.Exists(gPath & "dyn\ListHead.xml") Then
                DsListHead.ReadXml(gPath & "dyn\ListHead.xml")
            Else
                DsListHead.DataSetName = ListHead
                InitHeadTable()
            End If
            ' The grid shows Tables(0), which with the defaults is the type-0 table named ListHead
            ' & "0".
            grdListHead.DataSource = DsListHead.Tables(0)
            ' With AutoGenerateColumns off, each designer column is mapped by name to the data
            ' column of the same name; a grid column that does not exist makes Columns(...) return
            ' Nothing and the assignment throws.
            grdListHead.Columns("Column1").DataPropertyName = "Column1"
            grdListHead.Columns("Column2").DataPropertyName = "Column2"
            grdListHead.Columns("Column3").DataPropertyName = "Column3"
            grdListHead.Columns("Column4").DataPropertyName = "Column4"
            grdListHead.Columns("Column5").DataPropertyName = "Column5"
            grdListHead.Columns("Column6").DataPropertyName = "Column6"
            grdListHead.Columns("Column7").DataPropertyName = "Column7"
            grdListHead.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            '物件情報設定
            grdListItem.AutoGenerateColumns = False
            If File.Exists(gPath & "dyn\ListItem.xml") Then
                DsListItem.ReadXml(gPath & "dyn\ListItem.xml")
            Else
                DsListItem.DataSetName = ListItem
                InitItemTable()
            End If
            ' Bound the same way as the header grid, to the first of the five item tables.
            grdListItem.DataSource = DsListItem.Tables(0)
            grdListItem.Columns("ItemColumn1").DataPropertyName = "ItemColumn1"
            grdListItem.Columns("ItemColumn2").DataPropertyName = "ItemColumn2"
            grdListItem.Columns("ItemColumn3").DataPropertyName = "ItemColumn3"
            grdListItem.Columns("ItemColumn4").DataPropertyName = "ItemColumn4"
            grdListItem.Columns("ItemColumn5").DataPropertyName = "ItemColumn5"
            grdListItem.Columns("ItemColumn6").DataPropertyName = "ItemColumn6"
            grdListItem.Columns("ItemColumn7").DataPropertyName = "ItemColumn7"
            grdListItem.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
            ' CreateItemArray has to run before ItemColumnSet and ItemComboSet, because both
            ' receive arrItem and need the lists for all five types to exist.
            Call CreateItemArray()
            Call ItemColumnSet(grdListItem, arrItem, 6, 0)
            Call ItemComboSet(grdListItem, 6)

            '項目タイトル更新
            Call RowTitleSet(grdListHead, grdListItem)

            ' The total width label is computed once here, after the header grid is bound; later
            ' edits recompute it through grdListHead_CellValueChanged.
            Call ListWidthCount(586, grdListHead, lblListWidth)

            ' Same default pattern as the design-state table: a missing ListUnder table gets one
            ' row, "特色", which is a valid choice because every arrItem list contains that entry
            ' unconditionally.
            If DsDesignSet.Tables(ListUnder) Is Nothing Then
                Dim dt2 As New DataTable
                dt2.TableName = ListUnder
                dt2.Columns.Add("item", Type.GetType("System.String"))
                dt2.Rows.Add("特色")
                DsDesignSet.Tables.Add(dt2)
            End If
            cmbUnderText.Text = DsDesignSet.Tables(ListUnder).Rows(0)("item").ToString

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet11】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ListHeadを初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitHeadTable()
        ' Builds five tables named ListHead & 0 to 4, each with seven columns and four rows. Rows
        ' 0 and 1 are header labels, row 2 is blank, and row 3 holds numeric strings. In every
        ' case the row-3 numbers add up to 94+197+40+75+60+60+60 = 586, the same constant that is
        ' passed to ListWidthCount.
        Try
            For i As Integer = 0 To 4
                Dim dtNew As New DataTable
                dtNew.TableName = ListHead & i
                dtNew.Columns.Add("Column1")
                dtNew.Columns.Add("Column2")
                dtNew.Columns.Add("Column3")
                dtNew.Columns.Add("Column4")
                dtNew.Columns.Add("Column5")
                dtNew.Columns.Add("Column6")
                dtNew.Columns.Add("Column7")

                ' Indexes 3 and 4 share one layout, so the last two types start with identical
                ' headers.
                Select Case i
                    Case 0
                        dtNew.Rows.Add("画像", "最寄駅", "徒歩", "価格", "間取", "土地面積", "築年月")
                        dtNew.Rows.Add("", "所在地", "バス", "", "建物面積", "私道面積", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("94", "197", "40", "75", "60", "60", "60")
                    Case 1
                        dtNew.Rows.Add("画像", "最寄駅", "徒歩", "価格", "間取", "専有面積", "築年月")
                        dtNew.Rows.Add("", "所在地", "バス", "", "階/階建", "", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("94", "197", "40", "75", "60", "60", "60")
                    Case 2
                        dtNew.Rows.Add("画像", "最寄駅", "徒歩", "価格", "現況", "土地面積", "地目")
                        dtNew.Rows.Add("", "所在地", "バス", "", "", "私道面積", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("94", "197", "40", "75", "60", "60", "60")
                    Case 3, 4
                        dtNew.Rows.Add("画像", "最寄駅", "徒歩", "価格", "年収", "総戸数", "築年月")
                        dtNew.Rows.Add("", "所在地", "バス", "", "利回り", "階建", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("94", "197", "40", "75", "60", "60", "60")
                End Select
                ' Tables are appended in loop order, so Tables(i) equals type i only when
                ' DsListHead starts empty; ReplaceHead depends on this by indexing tables by
                ' number.
                DsListHead.Tables.Add(dtNew)
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitHeadTable】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ListItemを初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitItemTable()
        ' Builds five item tables parallel to the header tables, with the same naming, column
        ' count and row shape. Row 3 holds alignment words, and each of them is one of the two
        ' entries that CreateItemArray puts in arrAlign.
        Try
            For i As Integer = 0 To 4
                Dim dtNew As New DataTable
                dtNew.TableName = ListItem & i
                dtNew.Columns.Add("ItemColumn1")
                dtNew.Columns.Add("ItemColumn2")
                dtNew.Columns.Add("ItemColumn3")
                dtNew.Columns.Add("ItemColumn4")
                dtNew.Columns.Add("ItemColumn5")
                dtNew.Columns.Add("ItemColumn6")
                dtNew.Columns.Add("ItemColumn7")

                Select Case i
                    Case 0
                        dtNew.Rows.Add("物件画像", "駅名", "徒歩", "価格", "間取", "土地面積", "西暦築年月")
                        dtNew.Rows.Add("", "住所1", "バス", "", "建物面積", "私道面積", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("中央", "左寄せ", "中央", "中央", "中央", "中央", "中央")
                    Case 1
                        dtNew.Rows.Add("物件画像", "駅名", "徒歩", "価格", "間取", "専有面積", "西暦築年月")
                        dtNew.Rows.Add("", "住所1", "バス", "", "階/階建", "", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("中央", "左寄せ", "中央", "中央", "中央", "中央", "中央")
                    Case 2
                        dtNew.Rows.Add("物件画像", "駅名", "徒歩", "価格", "現況", "土地面積", "地目")
                        dtNew.Rows.Add("", "住所1", "バス", "", "", "私道面積", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("中央", "左寄せ", "中央", "中央", "中央", "中央", "中央")
                    Case 3, 4
                        dtNew.Rows.Add("物件画像", "駅名", "徒歩", "価格", "年間収入", "棟総戸数", "西暦築年月")
                        dtNew.Rows.Add("", "住所1", "バス", "", "利回り", "階建", "")
                        dtNew.Rows.Add("", "", "", "", "", "", "")
                        dtNew.Rows.Add("中央", "左寄せ", "中央", "中央", "中央", "中央", "中央")
                End Select
                ' Appended in type order like the header tables, so DsListItem.Tables(i)
                ' corresponds to arrItem(i).
                DsListItem.Tables.Add(dtNew)
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitItemTable】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 項目配列を生成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateItemArray()
        '種目用フラグ
        Dim fHouse As Boolean = False
        Dim fLand As Boolean = False
        Dim fMansion As Boolean = False
        Dim fAll As Boolean = False
        Dim fInvestment As Boolean = False

        Try
            ' Index i matches the type order used in InitHeadTable, InitItemTable and
            ' rdbItemSyubetu1 to 5: 0 fHouse, 1 fMansion, 2 fLand, 3 fInvestment, 4 fAll.
            ' Every default cell in InitItemTable appears in the list of the same index, so
            ' removing an entry here can leave a default that is not in its own list.
            For i = 0 To 4

                ' The flags are reset on every pass so that exactly one is True for each index,
                ' and the conditions below see only the current type.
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

                ' arrItem must already be an array with at least five slots. Each call replaces
                ' all five lists rather than appending to them.
                arrItem(i) = New ArrayList

                ' The leading empty entry makes a blank cell a valid choice; this covers the
                ' all-empty row 2 and the other empty cells in InitItemTable's defaults.
                arrItem(i).Add("")
                arrItem(i).Add("物件画像")
                arrItem(i).Add("価格")
                arrItem(i).Add("物件番号")
                arrItem(i).Add("物件コード")
                arrItem(i).Add("種目")
                arrItem(i).Add("選択沿線")
                arrItem(i).Add("選択駅")
                arrItem(i).Add("選択駅バス")
                arrItem(i).Add("選択駅徒歩")
                arrItem(i).Add("選択駅車")
                arrItem(i).Add("沿線")
                arrItem(i).Add("駅名")
                arrItem(i).Add("バス")
                arrItem(i).Add("徒歩")
                arrItem(i).Add("車")
                arrItem(i).Add("沿線2")
                arrItem(i).Add("駅名2")
                arrItem(i).Add("バス2")
                arrItem(i).Add("徒歩2")
                arrItem(i).Add("車2")
                arrItem(i).Add("沿線3")
                arrItem(i).Add("駅名3")
                arrItem(i).Add("バス3")
                arrItem(i).Add("徒歩3")
                arrItem(i).Add("車3")
                ' Worked case for i = 2 (land): the list gets 坪単価, 建築条件, 土地面積 and 地目, but not 消費税,
                ' 西暦築年月, 駐車場 or 建物構造, since those are skipped whenever fLand is True.
                If fLand = False Then
                    arrItem(i).Add("消費税")
                End If
                If fMansion Or fAll Then
                    arrItem(i).Add("管理費")
                    arrItem(i).Add("修繕積立費")
                End If
                If fLand Or fAll Then
                    arrItem(i).Add("坪単価")
                End If
                If fInvestment Or fAll Then
                    arrItem(i).Add("現状・予想")
                    arrItem(i).Add("利回り")
                    arrItem(i).Add("年間収入")
                End If
                arrItem(i).Add("物件名")
                arrItem(i).Add("物件名フリガナ")
                If fMansion Or fAll Then
                    arrItem(i).Add("号室")
                End If
                If fHouse Or fMansion Or fAll Then
                    arrItem(i).Add("部屋数")
                    arrItem(i).Add("間取")
                    arrItem(i).Add("間取詳細")
                End If
                arrItem(i).Add("住所1")
                arrItem(i).Add("住所2")
                If fLand = False Then
                    arrItem(i).Add("西暦築年月")
                    arrItem(i).Add("築年数")
                End If
                arrItem(i).Add("現況")
                If fHouse Or fInvestment Or fAll Then
                    arrItem(i).Add("地上階")
                    arrItem(i).Add("地下階")
                End If
                ' Only the mansion list gets this item; the fAll list (index 4) does not, even
                ' though it gets most optional items.
                If fMansion Then
                    arrItem(i).Add("所在階")
                End If
                If fMansion Or fInvestment Or fAll Then
                    arrItem(i).Add("階建")
                    arrItem(i).Add("階/階建")
                End If
                If fLand = False Then
                    arrItem(i).Add("駐車場")
                End If
                If fMansion Or fAll Then
                    arrItem(i).Add("駐車場月額")
                End If
                If fLand Or fAll Then
                    arrItem(i).Add("建築条件")
                End If
                arrItem(i).Add("計測方法")
                ' fMansion gets no land, road or lease items.
                If fMansion = False Then
                    arrItem(i).Add("土地面積")
                    arrItem(i).Add("土地面積(坪)")
                End If
                If fHouse Or fInvestment Or fAll Then
                    arrItem(i).Add("建物面積")
                    arrItem(i).Add("建物面積(坪)")
                End If
                ' Also mansion-only, which matches InitItemTable using 専有面積 only in the index-1
                ' default.
                If fMansion Then
                    arrItem(i).Add("専有面積")
                    arrItem(i).Add("専有面積(坪)")
                End If
                arrItem(i).Add("私道面積")
                If fMansion Or fAll Then
                    arrItem(i).Add("バルコニ面積")
                    arrItem(i).Add("方向")
                End If
                If fMansion = False Then
                    arrItem(i).Add("建ぺい率1")
                    arrItem(i).Add("容積率1")
                End If
                arrItem(i).Add("用途地域1")
                If fMansion = False Then
                    arrItem(i).Add("建ぺい率2")
                    arrItem(i).Add("容積率2")
                End If
                arrItem(i).Add("用途地域2")
                If fMansion = False Then
                    arrItem(i).Add("地目")
                End If
                If fLand = False Then
                    arrItem(i).Add("建物構造")
                End If
                If fMansion = False Then
                    arrItem(i).Add("都市計画")
                End If
                arrItem(i).Add("国土法届出")
                arrItem(i).Add("土地権利")
                If fMansion = False Then
                    arrItem(i).Add("借地期間年")
                    arrItem(i).Add("借地期間月")
                    arrItem(i).Add("借地期限年")
                    arrItem(i).Add("借地期限月")
                    arrItem(i).Add("借地料")
                End If
                If fMansion Or fInvestment Or fAll Then
                    arrItem(i).Add("棟総戸数")
                End If
                If fMansion Or fAll Then
                    arrItem(i).Add("管理組合")
                    arrItem(i).Add("管理形態")
                    arrItem(i).Add("管理会社")
                    arrItem(i).Add("管理人状況")
                End If
                arrItem(i).Add("登録日")
                arrItem(i).Add("確認日")
                arrItem(i).Add("確認予定日")
                arrItem(i).Add("特色")
                arrItem(i).Add("小学校区")
                arrItem(i).Add("中学校区")
                arrItem(i).Add("取引態様")
                arrItem(i).Add("手数料")
                arrItem(i).Add("手数料単位")
                arrItem(i).Add("メモ")
                arrItem(i).Add("バス停種別")
                arrItem(i).Add("バス停名")
                arrItem(i).Add("バス停手段")
                arrItem(i).Add("バス停時間")
                arrItem(i).Add("最寄施設距離")
                arrItem(i).Add("建築確認番号")
                arrItem(i).Add("特記事項")
                If fInvestment Or fAll Then
                    arrItem(i).Add("備考")
                End If
                arrItem(i).Add("Webコメント")
                arrItem(i).Add("区分")
                If fMansion = False Then
                    arrItem(i).Add("接道状況")
                End If
                If fMansion = False Then
                    arrItem(i).Add("接道種別1")
                    arrItem(i).Add("位置指定1")
                    arrItem(i).Add("接道方向1")
                    arrItem(i).Add("幅員1")
                    arrItem(i).Add("接面1")
                    arrItem(i).Add("接道種別2")
                    arrItem(i).Add("位置指定2")
                    arrItem(i).Add("接道方向2")
                    arrItem(i).Add("幅員2")
                    arrItem(i).Add("接面2")
                    arrItem(i).Add("接道種別3")
                    arrItem(i).Add("位置指定3")
                    arrItem(i).Add("接道方向3")
                    arrItem(i).Add("幅員3")
                    arrItem(i).Add("接面3")
                    arrItem(i).Add("接道種別4")
                    arrItem(i).Add("位置指定4")
                    arrItem(i).Add("接道方向4")
                    arrItem(i).Add("幅員4")
                    arrItem(i).Add("接面4")
                End If
                arrItem(i).Add("諸費用名1")
                arrItem(i).Add("諸費用額1")
                arrItem(i).Add("諸費用名2")
                arrItem(i).Add("諸費用額2")
                arrItem(i).Add("諸費用名3")
                arrItem(i).Add("諸費用額3")
                arrItem(i).Add("諸費用名4")
                arrItem(i).Add("諸費用額4")

            Next

            ' Unlike arrItem, the alignment list is built only once and then kept across calls.
            If arrAlign Is Nothing Then
                arrAlign = New ArrayList
                arrAlign.Add("左寄せ")
                arrAlign.Add("中央")
            End If

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateItemArray】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 全体幅更新
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdListHead_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdListHead.CellValueChanged
        ' While Loading is True the width is not recomputed, so edits made during setup do not
        ' update the label; fSet11 computes it itself at the end.
        If Loading = False Then
            Call ListWidthCount(586, CType(sender, DataGridView), lblListWidth)
        End If
    End Sub

    ''' <summary>
    ''' リスト：項目行生成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateListHead() As String
        ' Produces the header HTML for the selected type by reading the header template and
        ' substituting the grid's stored header text.
        Dim retStr As String = ""
        Dim text As String = ""
        Dim tarItem As Integer = 0

        Try
            text = cEnc.FileRead(gPath & "dyn\parts\eki_info_head.txt", False)

            ' Select Case True takes the first checked radio. If none is checked, tarItem stays 0.
            Select Case True
                Case rdbItemSyubetu1.Checked : tarItem = 0
                Case rdbItemSyubetu2.Checked : tarItem = 1
                Case rdbItemSyubetu3.Checked : tarItem = 2
                Case rdbItemSyubetu4.Checked : tarItem = 3
                Case rdbItemSyubetu5.Checked : tarItem = 4
            End Select

            text = ReplaceHead(text, tarItem)

            retStr = text

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListHead】" & ex.Message)
            Throw ex
        End Try
        Return retStr
    End Function

    ''' <summary>
    ''' リスト：項目行置換
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="tar"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReplaceHead(ByVal text As String, ByVal tar As Integer) As String
        ' Fills the header template from DsListHead.Tables(tar) and returns the substituted text.
        Dim retStr As String = text
        Dim relStr As String = ""
        Try
            ' Only rows 0 to 2 are substituted; row 3, the numeric row, is never written into the
            ' HTML here.
            For row As Integer = 0 To 2
                ' The column count comes from the table. A template placeholder whose column or
                ' row falls outside it is left in the output as written.
                For col As Integer = 0 To DsListHead.Tables(tar).Columns.Count - 1
                    relStr = ""
                    ' A non-empty cell in the second or third row is prefixed with <br>, so it
                    ' appears on a new line under the one above it. Example: row 1, column 1 "所在地"
                    ' replaces "[[ %Column2-2% ]]" with "<br>所在地". An empty cell replaces its
                    ' placeholder with nothing.
                    If DsListHead.Tables(tar).Rows(row)(col).ToString <> "" And row > 0 Then
                        relStr = "<br>"
                    End If
                    relStr &= DsListHead.Tables(tar).Rows(row)(col).ToString
                    retStr = Replace(retStr, "[[ %Column" & col + 1 & "-" & row + 1 & "% ]]", relStr)
                Next
            Next
            ' Seven ClassNo placeholders are replaced by the type index followed by the 1-based
            ' column number, because & binds more loosely than +. Example: tar 2 gives "21" to
            ' "27".
            For no As Integer = 0 To 6
                retStr = Replace(retStr, "[[ %ClassNo" & no + 1 & "% ]]", tar & no + 1)
            Next

            Return retStr

        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceHead】" & ex.Message)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' リスト：物件情報生成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateListItem() As String
        ' Produces a sample item row in HTML for the selected type by running the item template
        ' through ReplaceItem and then filling the remaining placeholders with fixed preview
        ' values.
        Dim retStr As String = ""
        Dim text As String = ""
        Dim tarItem As Integer = 0

        Try
            text = cEnc.FileRead(gPath & "dyn\parts\eki_info.txt", False)
            ' Same radio-to-index selection as CreateListHead, so both fragments always describe
            ' the same type.
            Select Case True
                Case rdbItemSyubetu1.Checked : tarItem = 0
                Case rdbItemSyubetu2.Checked : tarItem = 1
                Case rdbItemSyubetu3.Checked : tarItem = 2
                Case rdbItemSyubetu4.Checked : tarItem = 3
                Case rdbItemSyubetu5.Checked : tarItem = 4
            End Select

            ' ReplaceItem runs first. The fixed replacements after it only affect placeholders
            ' that are still in its output.
            text = ReplaceItem(text, tarItem, False)
            ' The status placeholder becomes two fixed image tags, separated by a line break and
            ' indentation for the generated HTML.
            text = Replace(text, "[[ %物件状態% ]]", _
                            "<img src=""./images/b1.png"">" & vbCrLf & _
                                            "                <img src=""./images/b2.png"">" & vbCrLf)

            ' The link, line, station, room-count and layout placeholders are blanked, so the
            ' preview shows nothing in those spots.
            text = Replace(text, "[[ %Detail_Link% ]]", "")
            text = Replace(text, "[[ %沿線% ]]", "")
            text = Replace(text, "[[ %駅名% ]]", "")
            text = Replace(text, "[[ %部屋数% ]]", "")
            text = Replace(text, "[[ %間取% ]]", "")
            text = Replace(text, "[[ %Detail_Icon% ]]", "./images/arrow_detail.png")
            text = Replace(text, "[[ %お気に入りボタン% ]]", "<div class=""one_favorite_menu""><a class=""one_favorite""><img src=""./images/min_favorite.png""></a></div>")
            retStr = text

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListItem】" & ex.Message)
            Throw ex
        End Try
        Return retStr
    End Function


#End Region


End Class
