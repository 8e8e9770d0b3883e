' The code loads, edits, previews and saves the list-table and detail-screen settings of this
' design form. List settings live in DsListHead and DsListItem, with one DataTable per type index
' 0 to 4 chosen by radio buttons. Choosing a type rebinds the grids and rebuilds an HTML preview
' by filling placeholders in a template and pointing the browser at the written copy. fSave11
' writes both datasets to XML and then regenerates five per-type part files through ReplaceHead
' and ReplaceItem. fSet12 loads the detail data from XML or builds defaults, binds the detail
' grids and fills the title controls. The Changing flag stops the title handlers from writing back
' while code fills the controls; otherwise they write into the TitleAnother row of the checked
' detail type.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    '作業ディレクトリ

    'LogFile

    '種別

    '一覧表データ

    'アイテムコンボ

    '詳細データ

    '右部分タイトル

    'タイトル情報入力イベント制御

    '詳細用アイテムコンボ

    '一覧区切り文字入力
    Private Function ReplaceItem(ByVal text As String, _
                              ByVal tar As Integer, _
                              ByVal op As Boolean) As String
        ' Builds one HTML fragment from table tar of DsListItem. Rows 0 to 2 supply cell content
        ' for each column, and row 3 supplies the alignment of each column. Any error is logged
        ' and rethrown, so the calling method's catch also sees it.
        Dim wReplace As String = text
        Dim wAdd As String = ""
        Dim wCnt As Integer
        Try
            '行のループ
            For wCnt = 0 To 2
                '列のループ
                For wColCnt As Integer = 0 To DsListItem.Tables(tar).Columns.Count - 1
                    ' Only rows after the first get a "<br>" prefix, so stacked values in one cell
                    ' render on separate lines. An empty cell resets wAdd to "" below, so it adds
                    ' no stray break either.
                    If wCnt > 0 Then
                        wAdd = "<br>"
                    Else
                        wAdd = ""
                    End If
                    If DsListItem.Tables(tar).Rows(wCnt)(wColCnt).ToString() <> "" Then
                        wAdd = wAdd + FixedKeyDecorate(DsListItem.Tables(tar).Rows(wCnt)(wColCnt).ToString(), _
                                                       modes.pc_list, op)
                    Else
                        wAdd = ""
                    End If

                    ' The placeholder is 1-based, column first and then row. For example, wColCnt
                    ' 2 and wCnt 1 replace "[[ %Column3-2% ]]" with "<br>" plus the decorated
                    ' value of row 1, column 2. Placeholders for columns beyond Columns.Count are
                    ' never visited and stay in the text.
                    wReplace = Replace(wReplace, "[[ %Column" & wColCnt + 1 & "-" & wCnt + 1 & "% ]]", wAdd)
                Next
            Next

            '文字位置指定の置き換え
            For wCnt = 0 To 6
                ' Row 3 is read for a fixed seven columns, so the table must have at least seven
                ' columns and four rows. Values other than the two cases leave that alignment
                ' placeholder unreplaced.
                Select Case DsListItem.Tables(tar).Rows(3)(wCnt).ToString()
                    Case "左寄せ"
                        wReplace = Replace(wReplace, "[[ %text_align" & wCnt + 1 & "% ]]", "td_left")
                    Case "中央"
                        wReplace = Replace(wReplace, "[[ %text_align" & wCnt + 1 & "% ]]", "td_center")
                End Select

            Next

            ' The under-text comes from the combo's current text rather than from the table, so it
            ' is the same for every tar.
            wReplace = Replace(wReplace, "[[ %under_text% ]]", FixedKeyDecorate(Me.cmbUnderText.Text, _
                                                 modes.pc_list, op))
            ReplaceItem = wReplace
        Catch ex As Exception
            cLog.WriteLog("【エラー】【ReplaceItem】" & ex.Message)
            Throw ex
        End Try
    End Function



    '一覧表種別選択
    Private Sub rdbItemSyubetu_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbItemSyubetu5.CheckedChanged, rdbItemSyubetu4.CheckedChanged, rdbItemSyubetu3.CheckedChanged, rdbItemSyubetu2.CheckedChanged, rdbItemSyubetu1.CheckedChanged
        Dim typeIndex As Integer = 0

        Try
            ' While Loading is set, radio changes do nothing, so no grids are rebound and no
            ' preview is rebuilt.
            If Loading Then
                Exit Sub
            End If

            ' The checked button's position (0 to 4) is also the table index in DsListHead and
            ' DsListItem. If no button is checked, typeIndex stays 0.
            Select Case True
                Case rdbItemSyubetu1.Checked
                    typeIndex = 0
                Case rdbItemSyubetu2.Checked
                    typeIndex = 1
                Case rdbItemSyubetu3.Checked
                    typeIndex = 2
                Case rdbItemSyubetu4.Checked
                    typeIndex = 3
                Case rdbItemSyubetu5.Checked
                    typeIndex = 4
            End Select
            grdListItem.DataSource = Nothing            'アイテムコンボボックスバグ対策
            ' The item columns are set up while the grid is unbound. Then the head and item tables
            ' for the same index are bound, and the combos, row titles, CSS and preview are
            ' rebuilt on top of that binding.
            ItemColumnSet(grdListItem, arrItem, 6, typeIndex)
            grdListHead.DataSource = DsListHead.Tables(typeIndex)
            grdListItem.DataSource = DsListItem.Tables(typeIndex)
            ItemComboSet(grdListItem, 6)
            RowTitleSet(grdListHead, grdListItem)
            CssSet()
            BrowserReLoad11()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【rdbItemSyubetu_CheckedChanged】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the template from dyn\work, fills the head and item placeholders, and writes the
    ''' result under dyn\work\p. Because the template file is never overwritten, its placeholders
    ''' are still there for the next reload.
    ''' </summary>
    Private Sub BrowserReLoad11()
        Dim wStr As String = ""

        Try
            wStr = Me.cEnc.FileRead(gPath & "dyn\work\pc_list.html", False)
            wStr = Replace(wStr, "[[ %list_head% ]]", CreateListHead())
            wStr = Replace(wStr, "[[ %list_item% ]]", CreateListItem())

            cEnc.FileWrite(gPath & "dyn\work\p\pc_list.html", wStr, False)

            '再表示
            wbMain.Navigate(gPath & "dyn\work\p\pc_list.html")
            ' Focus goes back to the head grid after navigation starts, so keyboard editing
            ' continues in the grid.
            grdListHead.Focus()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【BrowserReLoad11】" & ex.Message)
            Throw ex
        End Try
    End Sub

    Private Sub fSave11()
        Try
            ' Pushes any cell still being edited in the head grid into DsListHead before it is
            ' written out. Without this, the value being typed would be missing from ListHead.xml.
            ' Only the head grid is committed here.
            grdListHead.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' WriteSchema stores the table and column definitions with the data, so a later
            ' ReadXml can rebuild the tables as well as the rows.
            DsListHead.WriteXml(gPath & "dyn\ListHead.xml", XmlWriteMode.WriteSchema)
            DsListItem.WriteXml(gPath & "dyn\ListItem.xml", XmlWriteMode.WriteSchema)
            ' The under-text is stored in row 0 of the ListUnder table of DsDesignSet, but that
            ' dataset is not written out in this method.
            DsDesignSet.Tables(ListUnder).Rows(0).Item("item") = cmbUnderText.Text
            ' The part files are regenerated after the XML save, from the same in-memory tables.
            CreateListHeadParts()
            CreateListItemParts()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSave11】" & ex.Message)
            Throw ex
        End Try
    End Sub

    Private Sub CreateListHeadParts()
        Dim wTxt As String = ""     '入力用HTML
        Dim wWrk As String = ""     '作成用

        Try
            ' The template is read once and reused for all five types. Each pass produces
            ' eki_info_head0.txt to eki_info_head4.txt from ReplaceHead on table wCnt.
            wTxt = Me.cEnc.FileRead(gPath & "dyn\parts\eki_info_head.txt", False)
            For wCnt As Integer = 0 To 4
                wWrk = ""
                wWrk = ReplaceHead(wTxt, wCnt)
                cEnc.FileWrite(gPath & "dyn\work\p\parts\eki_info_head" & wCnt & ".txt", _
                               wWrk, False)
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListHeadParts】" & ex.Message)
            Throw ex
        End Try
    End Sub

    Private Sub CreateListItemParts()

        Dim wTxt As String = ""     '入力用HTML
        Dim wWrk As String = ""     '作成用

        Try
            ' Same pattern as CreateListHeadParts. ReplaceItem is called with op True, which is
            ' passed on to FixedKeyDecorate, and the output goes to eki_info0.txt to
            ' eki_info4.txt.
            wTxt = Me.cEnc.FileRead(gPath & "dyn\parts\eki_info.txt", False)
            For wCnt As Integer = 0 To 4
                wWrk = ""
                wWrk = ReplaceItem(wTxt, wCnt, True)
                cEnc.FileWrite(gPath & "dyn\work\p\parts\eki_info" & wCnt & ".txt", _
                               wWrk, False)
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateListItemParts】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '物件情報と詳細画面作成
    Private Sub fSet12()
        Dim wTbl As DataTable

        Try
            ' Saved state without a headsync_det column gets one, defaulted to "True". This lets
            ' the CBool below parse it. A non-boolean string stored there would make CBool throw.
            If Me.DsDesignState.Tables(DesignState).Columns("headsync_det") Is Nothing = True Then
                '初期設定（旧データ用）
                Me.DsDesignState.Tables(DesignState).Columns.Add("headsync_det", Type.GetType("System.String"))
                Me.DsDesignState.Tables(DesignState).Rows(0).Item("headsync_det") = "True"
            End If
            Me.chkSyncHead2.Checked = CBool(Me.DsDesignState.Tables(DesignState).Rows(0).Item("headsync_det").ToString())

            ' When DtSyubetu is set, it must have at least five rows, one label for each detail
            ' radio button.
            If (Me.DtSyubetu Is Nothing) = False Then
                Me.rdbItemSyubetuDet1.Text = Me.DtSyubetu.Rows(0).Item("種別").ToString()
                Me.rdbItemSyubetuDet2.Text = Me.DtSyubetu.Rows(1).Item("種別").ToString()
                Me.rdbItemSyubetuDet3.Text = Me.DtSyubetu.Rows(2).Item("種別").ToString()
                Me.rdbItemSyubetuDet4.Text = Me.DtSyubetu.Rows(3).Item("種別").ToString()
                Me.rdbItemSyubetuDet5.Text = Me.DtSyubetu.Rows(4).Item("種別").ToString()
            End If

            '詳細コントロール表示設定作成（横●）
            Me.rdbItemSyubetuDet1.Checked = True

            '詳細ヘッダー設定作成
            Me.grdDetailHead.AutoGenerateColumns = False

            '物件情報設定作成
            If File.Exists(gPath & "dyn\DetailHead.xml") = True Then
                ' ReadXml loads into the existing dataset. When the file is missing,
                ' InitHeadTableDet creates five tables instead. Either way, the grid binds only to
                ' Tables(0).
                Me.DsDetailHead.ReadXml(gPath & "dyn\DetailHead.xml")
            Else
                Me.DsDetailHead.DataSetName = DetailHead
                Me.InitHeadTableDet()
            End If
            Me.grdDetailHead.DataSource = DsDetailHead.Tables(0)
            ' With AutoGenerateColumns off, each designer column is tied here by name to the data
            ' column of the same name. A renamed data column would show nothing.
            Me.grdDetailHead.Columns("DetailHeadCol1").DataPropertyName = "DetailHeadCol1"
            Me.grdDetailHead.Columns("DetailHeadCol2").DataPropertyName = "DetailHeadCol2"
            Me.grdDetailHead.Columns("DetailHeadCol3").DataPropertyName = "DetailHeadCol3"
            Me.grdDetailHead.Columns("DetailHeadCol4").DataPropertyName = "DetailHeadCol4"
            Me.grdDetailHead.Columns("DetailHeadCol5").DataPropertyName = "DetailHeadCol5"
            grdDetailHead.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            '駅情報設定作成
            Me.grdDetailItem.AutoGenerateColumns = False

            If File.Exists(gPath & "dyn\DetailItem.xml") = True Then
                Me.DsDetailItem.ReadXml(gPath & "dyn\DetailItem.xml")
            Else
                Me.DsDetailItem.DataSetName = DetailItem
                Me.InitItemTableDet()
            End If
            Me.grdDetailItem.DataSource = Me.DsDetailItem.Tables(0)
            Me.grdDetailItem.Columns("DetailItemCol1").DataPropertyName = "DetailItemCol1"
            Me.grdDetailItem.Columns("DetailItemCol2").DataPropertyName = "DetailItemCol2"
            Me.grdDetailItem.Columns("DetailItemCol3").DataPropertyName = "DetailItemCol3"
            Me.grdDetailItem.Columns("DetailItemCol4").DataPropertyName = "DetailItemCol4"
            Me.grdDetailItem.Columns("DetailItemCol5").DataPropertyName = "DetailItemCol5"
            grdDetailItem.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            '詳細下部作成
            Me.grdDetailBottom.AutoGenerateColumns = False

            If File.Exists(gPath & "dyn\DetailBottom.xml") = True Then
                Me.DsDetailBottom.ReadXml(gPath & "dyn\DetailBottom.xml")
            Else
                Me.DsDetailBottom.DataSetName = DetailBottom
                Me.InitBottomTableDet()
            End If
            Me.grdDetailBottom.DataSource = Me.DsDetailBottom.Tables(0)
            Me.grdDetailBottom.Columns("DetailBottomName1").DataPropertyName = "DetailBottomName1"
            Me.grdDetailBottom.Columns("DetailBottomItem1").DataPropertyName = "DetailBottomItem1"       'コンボ
            Me.grdDetailBottom.Columns("DetailBottomName2").DataPropertyName = "DetailBottomName2"
            Me.grdDetailBottom.Columns("DetailBottomItem2").DataPropertyName = "DetailBottomItem2"       'コンボ
            grdDetailBottom.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            'アイテムコンボ設定作成
            Call CreateItemArrayDet()      'アイテムコンボ生成(固定アイテム、任意アイテムのINDEX指定)
            '詳細アイテムコンボセット
            Call ItemColumnSet(grdDetailItem, arrDetItem, 4, 0)
            Call ItemComboSet(grdDetailItem, 4)
            '詳細下部アイテムコンボセット
            Call ItemColumnSet(grdDetailBottom, arrDetItem, "DetailBottomItem", 2, 0)
            RowTitleSet(grdDetailHead, grdDetailItem)

            ListWidthCount(875, grdDetailHead, lblListWidthDet)

            '詳細下部設定
            If File.Exists(gPath & "dyn\TitleAnother.xml") = True Then
                Me.DsTitleAnother.ReadXml(gPath & "dyn\TitleAnother.xml")
            Else
                ' Default TitleAnother data is five empty name/item rows, one for each detail
                ' type. The title handlers index these rows by the checked detail radio button.
                wTbl = New DataTable
                wTbl.TableName = TitleAnother
                wTbl.Columns.Add("name")
                wTbl.Columns.Add("item")
                wTbl.Rows.Add(New String() {"", ""})
                wTbl.Rows.Add(New String() {"", ""})
                wTbl.Rows.Add(New String() {"", ""})
                wTbl.Rows.Add(New String() {"", ""})
                wTbl.Rows.Add(New String() {"", ""})
                DsTitleAnother.Tables.Add(wTbl)
            End If
            ' Changing is raised so that assigning the DataSource and texts does not fire the
            ' handlers that write back into DsTitleAnother. The controls show row 0, which matches
            ' rdbItemSyubetuDet1 being checked above.
            Me.Changing = True
            Me.cmbTitle03.DataSource = Me.arrDetItemCmb(0)    'アイテムコンボ
            Me.txtTitle03.Text = Me.DsTitleAnother.Tables(0).Rows(0).Item("name").ToString()
            Me.cmbTitle03.Text = Me.DsTitleAnother.Tables(0).Rows(0).Item("item").ToString()
            Me.Changing = False
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet12】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '「ボタン３項目タイトル」入力
    Private Sub txtTitle03_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTitle03.TextChanged
        Dim wCnt As Integer = 0

        ' Skips updates made while fSet12 fills the controls.
        If Me.Changing = True Then
            Exit Sub
        End If

        ' The row index follows the checked detail radio button, 0 to 4. With none checked, wCnt
        ' stays 0 and row 0 is updated.
        Select Case True
            Case rdbItemSyubetuDet1.Checked
                wCnt = 0
            Case rdbItemSyubetuDet2.Checked
                wCnt = 1
            Case rdbItemSyubetuDet3.Checked
                wCnt = 2
            Case rdbItemSyubetuDet4.Checked
                wCnt = 3
            Case rdbItemSyubetuDet5.Checked
                wCnt = 4
        End Select

        Me.DsTitleAnother.Tables(0).Rows(wCnt).Item("name") = Me.txtTitle03.Text
    End Sub

    '「ボタン３項目タイトル」選択
    Private Sub cmbTitle03_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTitle03.SelectedIndexChanged
        Dim wCnt As Integer = 0

        If Me.Changing = True Then
            Exit Sub
        End If

        Select Case True
            Case rdbItemSyubetuDet1.Checked
                wCnt = 0
            Case rdbItemSyubetuDet2.Checked
                wCnt = 1
            Case rdbItemSyubetuDet3.Checked
                wCnt = 2
            Case rdbItemSyubetuDet4.Checked
                wCnt = 3
            Case rdbItemSyubetuDet5.Checked
                wCnt = 4
        End Select
        ' The combo's text is stored, so a value typed directly into the combo would also be
        ' saved.
        Me.DsTitleAnother.Tables(0).Rows(wCnt).Item("item") = Me.cmbTitle03.Text        '選択項目値
    End Sub


    '「詳細ヘッダー」初期値設定
    Private Sub InitHeadTableDet()     '詳細初期設定
        Dim wTbl As DataTable
        Dim wCnt As Integer

        Try

            ' Creates five tables, DetailHead0 to DetailHead4, each with five columns and four
            ' rows. Rows 0 and 1 hold labels, row 2 is blank, and row 3 holds numeric text. The
            ' row-3 values add up to 875 (250+250+145+115+115), the same figure passed to
            ' ListWidthCount in fSet12.
            For wCnt = 0 To 4

                wTbl = New DataTable
                wTbl.TableName = DetailHead & wCnt
                wTbl.Columns.Add("DetailHeadCol1")
                wTbl.Columns.Add("DetailHeadCol2")
                wTbl.Columns.Add("DetailHeadCol3")
                wTbl.Columns.Add("DetailHeadCol4")
                wTbl.Columns.Add("DetailHeadCol5")

                '物件情報（居住用物件１例）
                Select Case wCnt
                    Case 0
                        wTbl.Rows.Add(New String() {"所在地", "沿線/駅", "構造", "土地面積", "築年月"})
                        wTbl.Rows.Add(New String() {"", "バス徒歩", "間取", "建物面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"250", "250", "145", "115", "115"})
                    Case 1
                        wTbl.Rows.Add(New String() {"所在地", "沿線/駅", "構造", "専有面積", "築年月"})
                        wTbl.Rows.Add(New String() {"", "バス徒歩", "間取", "バルコニ面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"250", "250", "145", "115", "115"})
                    Case 2
                        wTbl.Rows.Add(New String() {"所在地", "沿線/駅", "土地権利", "土地面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "バス徒歩", "", "坪単価", ""})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"250", "250", "145", "115", "115"})
                    Case 3
                        wTbl.Rows.Add(New String() {"所在地", "沿線/駅", "構造", "土地面積", "築年月"})
                        wTbl.Rows.Add(New String() {"", "バス徒歩", "", "建物面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"250", "250", "145", "115", "115"})
                    Case 4
                        wTbl.Rows.Add(New String() {"所在地", "沿線/駅", "構造", "建物面積", "築年月"})
                        wTbl.Rows.Add(New String() {"", "バス徒歩", "", "坪単価", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"250", "250", "145", "115", "115"})
                End Select
                ' This runs only when DetailHead.xml is missing, so the tables are added in order
                ' and Tables(0) is DetailHead0.
                DsDetailHead.Tables.Add(wTbl)
            Next wCnt
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitHeadTableDet】" & ex.Message)
            Throw ex
        End Try
    End Sub
    '「詳細アイテム」初期値設定
    Private Sub InitItemTableDet()     '詳細初期設定
        Dim wTbl As DataTable
        Dim wCnt As Integer

        Try

            ' Builds DetailItem0 to DetailItem4 with the same shape as the head tables. Rows 0 and
            ' 1 hold the item names, and row 2 is blank.
            For wCnt = 0 To 4

                wTbl = New DataTable
                wTbl.TableName = DetailItem & wCnt
                wTbl.Columns.Add("DetailItemCol1")
                wTbl.Columns.Add("DetailItemCol2")
                wTbl.Columns.Add("DetailItemCol3")
                wTbl.Columns.Add("DetailItemCol4")
                wTbl.Columns.Add("DetailItemCol5")

                '物件情報（居住用物件１例）
                Select Case wCnt
                    Case 0
                        wTbl.Rows.Add(New String() {"住所1", "沿線/駅", "建物構造", "土地面積", "西暦築年月"})
                        wTbl.Rows.Add(New String() {"", "経路", "間取", "建物面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        ' Row 3 sets every column to "中央", the same value ReplaceItem turns into
                        ' td_center.
                        wTbl.Rows.Add(New String() {"中央", "中央", "中央", "中央", "中央"})
                    Case 1
                        wTbl.Rows.Add(New String() {"住所1", "沿線/駅", "建物構造", "専有面積", "西暦築年月"})
                        wTbl.Rows.Add(New String() {"", "経路", "間取", "バルコニ面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"中央", "中央", "中央", "中央", "中央"})
                    Case 2
                        wTbl.Rows.Add(New String() {"住所1", "沿線/駅", "土地権利", "土地面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "経路", "", "坪単価", ""})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"中央", "中央", "中央", "中央", "中央"})
                    Case 3
                        wTbl.Rows.Add(New String() {"住所1", "沿線/駅", "建物構造", "土地面積", "西暦築年月"})
                        wTbl.Rows.Add(New String() {"", "経路", "", "建物面積", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"中央", "中央", "中央", "中央", "中央"})
                    Case 4
                        wTbl.Rows.Add(New String() {"住所1", "沿線/駅", "建物構造", "建物面積", "西暦築年月"})
                        wTbl.Rows.Add(New String() {"", "経路", "", "坪単価", "引渡時期"})
                        wTbl.Rows.Add(New String() {"", "", "", "", ""})
                        wTbl.Rows.Add(New String() {"中央", "中央", "中央", "中央", "中央"})
                End Select
                ' As with the head tables, these are added in order only when DetailItem.xml is
                ' missing, so the grid's Tables(0) is DetailItem0.
                DsDetailItem.Tables.Add(wTbl)
            Next wCnt
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitItemTableDet】" & ex.Message)
            Throw ex
        End Try
    End Sub
End Class
