' Gives the design form its support code: a reset that restores the design XML and asset folders
' from their defaults, parsers and a colour lightener for element text, grid set-up and input
' limits, split-orientation switching, and placeholder markup for reserved items. dgvDropDownCells
' is bound to an item grid and, optionally, a head grid and a sync check box. It adds and removes
' its own handlers as focus and clicks move, so that one click opens a combo cell's list. When
' sync is on, it accepts typed text only if it matches the bound list and copies an accepted value
' to a paired cell. The Loading flag turns all of this off, and CurrentRow and CurrentCol carry
' the last cell across focus changes. dgvDropDownSingleCells keeps that flow and only redefines
' which cells are items and where their value is copied.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml

Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    'メンバー変数宣言
    '----------------------------------------------------------------------

    '編集モード
    Private Enum modes
        ''' <summary>
        ''' Of these values, only pc_detail and smf_detail are singled out by FixedKeyDecorate; the
        ''' rest take its default patterns.
        ''' </summary>
        pc = 0
        smf = 1
        pc_list = 2
        pc_detail = 3
        smf_list = 4
        smf_detail = 5
    End Enum

    'アニメーション制御
#Region ":: アニメーション制御 ::"
    '初期化ボタン
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        ' Any failure is logged and reported as a read error. Finally puts the cursor back on
        ' every path, including the early Exit Sub after either prompt.
        Try

            'デザイン初期化処理

            '確認メッセージ
            If MsgBox("設定及び画像等、デザインに関連するデータを初期状態に戻します。" & vbNewLine & _
                      "編集した内容が全て破棄されますがよろしいですか？", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "初期化") = MsgBoxResult.No Then Exit Sub

            ' A second Yes is needed as well; a No at either prompt returns before any file is
            ' touched.
            If MsgBox("初期化を開始します。", _
                      MsgBoxStyle.Information + MsgBoxStyle.YesNo, "初期化") = MsgBoxResult.No Then Exit Sub

            Cursor = Cursors.WaitCursor

            ' Creates an empty marker file only when it is absent. Close releases the FileStream
            ' that File.Create returns, so the file is not left open.
            If File.Exists(gPath & "dyn\fullupload") = False Then File.Create(gPath & "dyn\fullupload").Close()

            '初期設定ファイルをデフォルト位置へコピー
            File.Copy(gPath & "dyn\orig\design.xml", gPath & "dyn\design.xml", True)

            'データセットクリア
            For Each tbl As DataTable In DsDesignSet.Tables
                ' The tables are emptied and disposed so that the old set holds no data before it
                ' is dropped.
                tbl.Clear()
                tbl.Dispose()
                tbl = Nothing
            Next
            DsDesignSet.Tables.Clear()
            DsDesignSet.Clear()
            DsDesignSet.Dispose()
            DsDesignSet = Nothing

            '初期ファイル読込み
            DsDesignSet = New DataSet
            ' Reads the design.xml that was just overwritten, so the new set holds the default
            ' design.
            DsDesignSet.ReadXml(gPath & "dyn\design.xml")

            ' Both animations are paused while the directory trees are copied and resumed after
            ' the last copy.
            icSearchAnime.StopAnime()
            icImgAnime.StopAnime()

            'デフォルト時点の外部ファイルへ初期化
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p", gPath & "dyn\work\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s", gPath & "dyn\work\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\images", gPath & "dyn\release\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\images", gPath & "dyn\release\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\secure\parts", gPath & "dyn\secure\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\secure\s\parts", gPath & "dyn\secure\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

            icSearchAnime.StartAnime()
            icImgAnime.StartAnime()

            MsgBox("画面を再表示します。", vbInformation, "初期化")

            ' Sets ReLoad and then closes the form, which matches the message just shown that the
            ' screen will be displayed again.
            ReLoad = True
            Me.Close()
            Exit Sub


        Catch ex As Exception

            cLog.WriteLog("【エラー】【btnReset_Click】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "エラー")

        Finally

            Cursor = Cursors.Default

        End Try


    End Sub
#End Region

    '各データ要素チェック/変換関数
#Region ":: 各データ要素チェック/変換関数 ::"
    '要素→数値(空文字→12)
    Private Function StringToInt(arg As String) As Integer
        ' Blank or whitespace-only text gives 12; for example, "16" gives 16. Text that does not
        ' convert throws to the caller, because unlike StringToBool this function has no Catch.
        If Trim(arg) <> "" Then
            Return CType(arg, Integer)
        Else
            Return 12
        End If
    End Function

    '要素→BOOL(判定エラー・空文字→False)
    Private Function StringToBool(arg As String) As Boolean
        If Trim(arg) <> "" Then
            Try
                ' Uses VB conversion rules: "True" and "False" in any case, and numeric text,
                ' where nonzero is True. Anything else falls to the Catch and gives False.
                Return CType(arg, Boolean)
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    'トーン値を明るい値へ変換(0-F以外の文字は除外)
    Private Function SubColor(arg As String) As String
        Dim color As String = ""
        ' Raises each uppercase hex digit by 4, with a ceiling of F. For example, "3A0" becomes
        ' "7E4" and "C8F" becomes "FCF". Lowercase letters and other characters are dropped, so
        ' "#1a2" becomes "56".
        For i As Integer = 0 To arg.Length - 1
            Select Case arg.Substring(i, 1)
                Case "0" : color &= "4"
                Case "1" : color &= "5"
                Case "2" : color &= "6"
                Case "3" : color &= "7"
                Case "4" : color &= "8"
                Case "5" : color &= "9"
                Case "6" : color &= "A"
                Case "7" : color &= "B"
                Case "8" : color &= "C"
                Case "9" : color &= "D"
                Case "A" : color &= "E"
                Case "B" : color &= "F"
                Case "C" : color &= "F"
                Case "D" : color &= "F"
                Case "E" : color &= "F"
                Case "F" : color &= "F"
            End Select
        Next
        Return color
    End Function

#End Region

    'チェック用イベント　チェック状態と、ツールチップの同期
#Region ":: チェック用イベント　チェック状態と、ツールチップの同期 ::"
    '項目行見出し同期チェックボックスのチェック
    Private Sub chkSyncHead_CheckedChanged(sender As Object, e As EventArgs) Handles chkSyncHead.CheckedChanged, chkSyncHead2.CheckedChanged, chkSyncHead3.CheckedChanged, chkSyncHead4.CheckedChanged

        Dim chk As CheckBox

        Try

            ' One handler serves all four sync check boxes, so the box is taken from sender and
            ' only its own colour and tooltip change.
            chk = CType(sender, CheckBox)

            If chk.Checked Then
                chk.ForeColor = Color.Navy
                ToolTip.SetToolTip(chk, _
                                   "項目選択時の表示名称への同期/非同期を切り替えます" & vbNewLine & _
                                   "現在は同期されます")
            Else
                chk.ForeColor = Color.Gray
                ToolTip.SetToolTip(chk, _
                                   "項目選択時の表示名称への同期/非同期を切り替えます" & vbNewLine & _
                                   "現在は非同期です")
            End If

        Catch ex As Exception

            cLog.WriteLog("【エラー】【chkSyncHead_CheckedChanged】" & ex.Message)

        End Try

    End Sub
#End Region

    'データグリッドビューデータ設定用イベント
#Region ":: データグリッドビューデータ設定用イベント ::"
    '行タイトル設定
    Private Sub RowTitleSet(head As DataGridView, item As DataGridView)
        'タイトル設定
        Try

            ' Both grids need at least four rows, or the indexing throws and the error is logged
            ' and rethrown. In the head grid, row 3 holds column widths, which ListWidthCount
            ' sums. In the item grid, row 3 holds text alignment, which ItemComboSet fills with
            ' arrAlign.
            head.Rows(0).HeaderCell.Value = "１段目"
            head.Rows(1).HeaderCell.Value = "２段目"
            head.Rows(2).HeaderCell.Value = "３段目"
            head.Rows(3).HeaderCell.Value = "列幅(px)"

            item.Rows(0).HeaderCell.Value = "１段目"
            item.Rows(1).HeaderCell.Value = "２段目"
            item.Rows(2).HeaderCell.Value = "３段目"
            item.Rows(3).HeaderCell.Value = "文字位置"

        Catch ex As Exception

            cLog.WriteLog("【エラー】【RowTitleSet】" & ex.Message)
            Throw ex

        End Try

    End Sub
    '列幅計算
    Private Sub ListWidthCount(width As Integer, dgv As DataGridView, obj As Label)

        Dim sumWidth As Integer = 0
        
        Try

            ' Sums row 3 over every column. An empty or non-numeric cell is skipped by the inner
            ' Catch and adds nothing.
            For i As Integer = 0 To dgv.Columns.Count - 1

                Try
                    sumWidth += CType(dgv.Rows(3).Cells(i).Value.ToString, Integer)
                Catch ex As Exception
                End Try
                
            Next
            obj.Text = "列幅系：" & sumWidth & "px"

            ' The label turns red only when the total exceeds width. For example, cells of 100,
            ' 200 and blank with width 250 total 300px and show red; a total equal to width stays
            ' green.
            If sumWidth > width Then
                obj.ForeColor = Color.Red
            Else
                obj.ForeColor = Color.Green
            End If

        Catch ex As Exception

            cLog.WriteLog("【エラー】【ListWidthCount】" & ex.Message)
            Throw ex

        End Try

    End Sub
    '項目欄リストボックス設定
    Private Sub ItemColumnSet(dgv As DataGridView, arr() As ArrayList, loopend As Integer, tar As Integer)

        Dim dccItem As DataGridViewComboBoxColumn

        Try

            ' Covers columns 0 through loopend inclusive, by index. Every one of them must be a
            ' combo column, or the cast throws and the error is logged and rethrown.
            For i As Integer = 0 To loopend

                dccItem = CType(dgv.Columns(i), DataGridViewComboBoxColumn)

                dccItem.DataSource = Nothing
                dccItem.DataSource = arr(tar)
                ' DisplayStyle Nothing draws the cells without a drop-down button until they are
                ' edited.
                dccItem.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing

            Next

        Catch ex As Exception

            cLog.WriteLog("【エラー】【ItemColumnSet】" & ex.Message)
            Throw ex

        End Try
    End Sub
    Private Sub ItemColumnSet(dgv As DataGridView, arr() As ArrayList, name As String, loopend As Integer, tar As Integer)

        Dim dccItem As DataGridViewComboBoxColumn

        Try

            ' Finds columns by name plus a number from 1 to loopend. For example, name "col" and
            ' loopend 3 bind col1, col2 and col3 to arr(tar).
            For i As Integer = 1 To loopend

                dccItem = CType(dgv.Columns(name & i), DataGridViewComboBoxColumn)

                dccItem.DataSource = Nothing
                dccItem.DataSource = arr(tar)
                dccItem.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing

            Next

        Catch ex As Exception

            cLog.WriteLog("【エラー】【ItemColumnSet】" & ex.Message)
            Throw ex

        End Try
    End Sub
    Private Sub ItemColumnSet(dgv As DataGridView, arr() As ArrayList, name As String, tar As Integer)

        Dim dccItem As DataGridViewComboBoxColumn

        Try

            ' Binds a single named combo column to arr(tar).
            dccItem = CType(dgv.Columns(name), DataGridViewComboBoxColumn)

            dccItem.DataSource = Nothing
            dccItem.DataSource = arr(tar)
            dccItem.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing


        Catch ex As Exception

            cLog.WriteLog("【エラー】【ItemColumnSet】" & ex.Message)
            Throw ex

        End Try
    End Sub
    '行ヘッダ用コンボ設定
    Private Sub ItemComboSet(dgv As DataGridView, loopend As Integer)

        Try

            ' dgv(i, 3) is column i, row 3, so only the row-3 cells of columns 0 through loopend
            ' get the alignment list; other rows keep their column's list.
            For i As Integer = 0 To loopend
                DirectCast(dgv(i, 3), DataGridViewComboBoxCell).DataSource = Nothing
                DirectCast(dgv(i, 3), DataGridViewComboBoxCell).DataSource = arrAlign
                DirectCast(dgv(i, 3), DataGridViewComboBoxCell).DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
            Next

        Catch ex As Exception

            cLog.WriteLog("【エラー】【ItemComboSet】" & ex.Message)
            Throw ex

        End Try

    End Sub
    '項目行の日本語入力制御
    Private Sub grdHead_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdListHead.CellBeginEdit, grdDetailHead.CellBeginEdit

        Dim dgv As DataGridView

        Try

            dgv = CType(sender, DataGridView)

            ' Row 3 holds numeric input, so the IME is switched off there. Every other row
            ' switches it on for Japanese names.
            If e.RowIndex = 3 Then
                dgv.ImeMode = ImeMode.Off
            Else
                dgv.ImeMode = ImeMode.On
            End If

        Catch ex As Exception

            cLog.WriteLog("【エラー】【grdHead_CellBeginEdit】" & ex.Message)
            Throw ex

        End Try

    End Sub

    '項目行制限　英数チェック
    Private Sub grdHead_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdListHead.CellValidating, grdDetailHead.CellValidating

        Dim dgv As DataGridView = Nothing

        Try

            dgv = CType(sender, DataGridView)

            ' Only an edited row-3 cell is checked; unchanged cells pass whatever they hold.
            If e.RowIndex = 3 AndAlso dgv.IsCurrentCellDirty Then

                If e.FormattedValue.ToString = "" Then
                    MsgBox("空文字は設定できません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力制限")
                    dgv.CancelEdit()
                    e.Cancel = True
                    Exit Sub
                End If

                ' Any character outside ASCII 0 to 9 is rejected, so "-5", "1.5" and full-width
                ' "１２" all fail. CancelEdit restores the earlier value, and e.Cancel keeps focus
                ' on the cell.
                If Regex.IsMatch(e.FormattedValue.ToString(), "[^0-9]") Then
                    MsgBox("半角数字以外は設定できません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力制限")
                    dgv.CancelEdit()
                    e.Cancel = True
                    Exit Sub
                End If

            End If

        Catch ex As Exception

            cLog.WriteLog("【エラー】【grdHead_CellValidating】" & ex.Message)
            Throw ex
        End Try
    End Sub
    '項目値名入力時の日本語入力制御
    Private Sub grdItemSMF_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdListItemSMF.CellBeginEdit, grdDetailItemSMF.CellBeginEdit

        Dim dgv As DataGridView
        dgv = CType(sender, DataGridView)

        ' Unlike the head grids, every cell here turns the IME on. There is no Catch, so errors
        ' reach the caller.
        dgv.ImeMode = ImeMode.On

    End Sub
#End Region

    '全体画面操作コントロール制御
#Region ":: 全体画面操作コントロール制御 ::"
    Private Sub picOrientation_Click(sender As Object, e As EventArgs) Handles picOrientation.Click

        Try

            ' True means a horizontal split. The flag is flipped and then applied through
            ' ChangeSplitOrientation.
            If SplitOrientation = True Then
                SplitOrientation = False
            Else
                SplitOrientation = True
            End If
            ChangeSplitOrientation()

        Catch ex As Exception

            cLog.WriteLog("【エラー】【picOrientation_Click】" & ex.Message)
            Throw ex

        End Try


    End Sub
#End Region

    '設定メニュー:"切り替えイベント"
#Region ":: 設定メニュー:""切り替えイベント"" ::"
    '画面分割方向の切り替え
    Private Sub ChangeSplitOrientation()

        If SplitOrientation = True Then

            ToolTip.SetToolTip(picOrientation, _
                               "ウィンドウの分割境界線が、垂直方向または水平方向であるかを切替えます" & vbNewLine & _
                               "現在は水平方向です")
            picOrientation.Image = My.Resources.GoDwrHS
            SplitContainer1.Orientation = Orientation.Horizontal
            SplitContainer1.Panel2MinSize = 25
            ' Height minus half of it (integer division) rounds up for odd sizes. For example, a
            ' height of 301 puts the splitter at 301 - 150 = 151.
            SplitContainer1.SplitterDistance = SplitContainer1.Height - (SplitContainer1.Height \ 2)

        Else

            ToolTip.SetToolTip(picOrientation, _
                               "ウィンドウの分割境界線が、垂直方向または水平方向であるかを切替えます" & vbNewLine & _
                               "現在は垂直方向です")
            picOrientation.Image = My.Resources.GoLtrHS
            SplitContainer1.Orientation = Orientation.Vertical
            SplitContainer1.Panel2MinSize = 25
            ' The same half split is applied to the width. For example, a width of 800 gives 400.
            SplitContainer1.SplitterDistance = SplitContainer1.Width - (SplitContainer1.Width \ 2)

        End If

    End Sub
#End Region

    '文字列操作処理
#Region ":: 文字列操作処理 ::"
    '予約項目文字列整形
    Private Function FixedKeyDecorate(name As String, mode As modes, op As Boolean) As String

        Dim TmpStr As String = ""

        Try


            ' With op True, the output is placeholder tokens of the form [[ %name% ]], and some
            ' combined names expand into several tokens. For example, "間取" gives "[[ %部屋数% ]][[
            ' %間取% ]]". With op False, the name is shown as literal blue text with no token.
            If op Then

                Select Case name
                    ' Price is wrapped in the price span in every mode except smf_detail, where
                    ' the bare token is used.
                    Case "価格" : If mode <> modes.smf_detail Then
                                      TmpStr = "<span class=""price"">[[ %" & name & "% ]]</span>"
                                  Else
                                      TmpStr = "[[ %" & name & "% ]]"
                                  End If
                    Case "沿線/駅" : TmpStr = "[[ %沿線% ]]/[[ %駅名% ]]"
                    Case "間取" : TmpStr = "[[ %部屋数% ]][[ %間取% ]]"
                    Case "階/階建" : TmpStr = "[[ %所在階% ]]/[[ %階建% ]]"
                    ' School districts are joined with <br> in pc_detail and with "/" in every
                    ' other mode.
                    Case "学区" : Select Case mode
                                      Case modes.pc_detail : TmpStr = "[[ %小学校区(距離)% ]]<br>[[ %中学校区(距離)% ]]"
                                      Case Else : TmpStr = "[[ %小学校区(距離)% ]]/[[ %中学校区(距離)% ]]"
                                  End Select
                    Case "最寄施設" : TmpStr = "[[ %バス停種別% ]]　[[ %バス停名% ]]　[[ %バス停手段% ]][[ %バス停時間% ]]　[[ %最寄施設距離% ]]"
                    Case Else : TmpStr = "[[ %" & name & "% ]]"
                End Select

            Else
                TmpStr = "<span style=""color: blue;"">" & name & "</span>"
            End If

            Return TmpStr

        Catch ex As Exception

            cLog.WriteLog("【エラー】【FixedKeyDecorate】" & ex.Message)
            Throw ex
        End Try

    End Function

    Private Sub picOrientation_MouseEnter(sender As Object, e As EventArgs) Handles picOrientation.MouseEnter

        ' MouseEnter and MouseHover both draw a border as a hover cue, and MouseLeave removes it.
        picOrientation.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub picOrientation_MouseHover(sender As Object, e As EventArgs) Handles picOrientation.MouseHover

        picOrientation.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub picOrientation_MouseLeave(sender As Object, e As EventArgs) Handles picOrientation.MouseLeave
        picOrientation.BorderStyle = BorderStyle.None
    End Sub
    
#End Region


End Class

'ドロップダウン設定用クラス
Public Class dgvDropDownCells
    ''' <summary>
    ''' While True, ShowDropDown, the sync in CellValidating and the DataError handling all do
    ''' nothing.
    ''' </summary>
    Public Property Loading As Boolean
    ''' <summary>
    ''' Only SyncCell reads this grid; it is the target that item values are copied to.
    ''' </summary>
    Private WithEvents _dgvHead As DataGridView
    Public Property dgvHead As DataGridView
        Get
            Return _dgvHead
        End Get
        Set(ByVal value As DataGridView)
            _dgvHead = value
        End Set
    End Property
    ''' <summary>
    ''' Enter, Leave, CellValidating and DataError are wired through Handles, so assigning another
    ''' grid moves those handlers to it.
    ''' </summary>
    Private WithEvents _dgvItem As DataGridView
    Public Property dgvItem As DataGridView
        Get
            Return _dgvItem
        End Get
        Set(ByVal value As DataGridView)
            _dgvItem = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before editing with Loading False, because its Checked value is read without a
    ''' null check.
    ''' </summary>
    Public Property SyncHead As CheckBox

    Private clickedCell As DataGridViewCell
    ''' <summary>
    ''' Remembers the cell that was current when the item grid last lost focus; it starts at 0, 0.
    ''' </summary>
    Private CurrentRow As Integer = 0
    Private CurrentCol As Integer = 0

    Private Sub grdItem_Enter(sender As Object, e As EventArgs) Handles _dgvItem.Enter
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' Both handlers are one-shot: each removes itself on first use, and Leave removes any that
        ' remain.
        AddHandler dgv.MouseDown, AddressOf FirstGridMouseDown
        AddHandler dgv.CellEnter, AddressOf AddCellEnterEvent

    End Sub

    Private Sub grdItem_Leave(sender As Object, e As EventArgs) Handles _dgvItem.Leave
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' Removing a handler that is not attached does nothing, so all three can be removed
        ' whatever state the grid is in.
        RemoveHandler dgv.MouseDown, AddressOf FirstGridMouseDown
        RemoveHandler dgv.CellEnter, AddressOf AddCellEnterEvent
        RemoveHandler dgv.CellEnter, AddressOf ShowDropDown

        CurrentRow = dgv.CurrentCell.RowIndex
        CurrentCol = dgv.CurrentCell.ColumnIndex

    End Sub

    Private Sub FirstGridMouseDown(sender As Object, e As MouseEventArgs)

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim hti As DataGridView.HitTestInfo

        ' Detaches at once, so only the first mouse-down after Enter is examined, whichever button
        ' was pressed.
        RemoveHandler dgv.MouseDown, AddressOf FirstGridMouseDown

        If e.Button = MouseButtons.Left Then
            hti = dgv.HitTest(e.X, e.Y)

            If hti.Type = DataGridViewHitTestType.Cell Then
                clickedCell = dgv.Rows(hti.RowIndex).Cells(hti.ColumnIndex)
                ' A left click on the same cell that was current at Leave starts editing without
                ' dropping the list. A click on a different cell is left to the CellEnter handler.
                If Not clickedCell Is Nothing AndAlso CurrentRow = clickedCell.RowIndex AndAlso CurrentCol = clickedCell.ColumnIndex Then
                    ShowDropDown(sender, e, True)
                End If

            End If
        End If

    End Sub

    Private Sub AddCellEnterEvent(sender As Object, e As EventArgs)

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' The first CellEnter after Enter does not open a list. Only later cell moves go to
        ' ShowDropDown, so refocusing the grid does not pop a list open by itself.
        RemoveHandler dgv.CellEnter, AddressOf AddCellEnterEvent
        AddHandler dgv.CellEnter, AddressOf ShowDropDown

    End Sub

    Private Sub ShowDropDown(sender As Object, e As EventArgs, first As Boolean)
        Try

            ' コンボ（項目）セル以外では編集を始めない
            If Loading = False AndAlso TypeOf DirectCast(sender, DataGridView).CurrentCell Is DataGridViewComboBoxCell Then

                Dim dgv As DataGridView = DirectCast(sender, DataGridView)
                Dim cbo As DataGridViewComboBoxEditingControl

                ' True selects all of the cell's text when editing starts.
                dgv.BeginEdit(True)

                cbo = CType(dgv.EditingControl, DataGridViewComboBoxEditingControl)

                ' Item cells (rows 0 to 2 here) become editable so text can be typed; row 3 keeps
                ' the grid's own list style.
                If IsItemCell(dgv, dgv.CurrentCell.ColumnIndex, cbo.EditingControlRowIndex) Then
                    cbo.DropDownStyle = ComboBoxStyle.DropDown
                End If

                ' With first True, editing starts but the list stays closed; a click on the
                ' remembered cell takes this path.
                If Not first Then
                    cbo.DroppedDown = True
                End If

                ' Removing before adding keeps CatchKeyDown attached once, even when this runs
                ' again on the same editing control.
                RemoveHandler cbo.PreviewKeyDown, AddressOf CatchKeyDown
                AddHandler cbo.PreviewKeyDown, AddressOf CatchKeyDown

            End If

            Exit Sub

        Catch ex As Exception

            ' Errors here are shown to the user and not logged, unlike the form's helpers.
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' This is the overload that AddressOf binds to CellEnter. It passes first as False, so every
    ''' later cell move drops the list open.
    ''' </summary>
    Private Sub ShowDropDown(sender As Object, e As EventArgs)

        ShowDropDown(sender, e, False)

    End Sub

    Private Sub CatchKeyDown(sender As Object, e As PreviewKeyDownEventArgs)

        ' Enter closes the list and detaches this handler; ShowDropDown attaches it again the next
        ' time.
        If e.KeyCode = Keys.Enter Then
            DirectCast(sender, DataGridViewComboBoxEditingControl).DroppedDown = False
            RemoveHandler DirectCast(sender, DataGridViewComboBoxEditingControl).PreviewKeyDown, AddressOf CatchKeyDown
        End If

    End Sub

    Private Sub grdItem_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles _dgvItem.CellValidating

        Dim dgv As DataGridView
        Dim cbo As DataGridViewComboBoxEditingControl

        Dim TmpStr As String = ""

        dgv = DirectCast(sender, DataGridView)

        ' Keeps the value from before the edit, both to restore on rejection and to detect a
        ' change.
        TmpStr = dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString

        ' Writes the typed text into the cell first, so the later checks compare what was typed.
        dgv.Item(e.ColumnIndex, e.RowIndex).Value = e.FormattedValue

        ' With sync on, text in an item cell (rows 0 to 2 here) must match an entry of the bound
        ' list, or the edit is cancelled and the cell gets TmpStr back. A changed value is copied
        ' to SyncCell (here the same cell of the head grid).
        If Loading = False AndAlso _SyncHead.Checked And IsItemCell(dgv, e.ColumnIndex, e.RowIndex) Then
            cbo = CType(dgv.EditingControl, DataGridViewComboBoxEditingControl)

            If cbo IsNot Nothing Then
                Dim lst As ArrayList = CType(cbo.DataSource, ArrayList)
                Dim blnFlag As Boolean = True

                ' Acceptance needs an entry equal to the typed text. For example, with the list
                ' {"価格", "間取"}, "間取" is accepted and copied, while "間" cancels and restores the
                ' old value.
                For Each i As String In lst
                    If i = dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString Then
                        blnFlag = False
                        Exit For
                    End If
                Next
                e.Cancel = blnFlag
                If e.Cancel Then dgv.Item(e.ColumnIndex, e.RowIndex).Value = TmpStr

            End If

            ' A value that differs from the old one is copied to the paired cell. When no editing
            ' control is present, this copy happens without the list check.
            If dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString <> TmpStr Then
                SyncCell(dgv, e.ColumnIndex, e.RowIndex).Value = dgv.Item(e.ColumnIndex, e.RowIndex).Value
            End If
        End If


    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid's default error dialog from appearing. With sync on, a
    ''' rejected value in an item cell empties its SyncCell.
    ''' </summary>
    Private Sub grdItem_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles _dgvItem.DataError

        Dim dgv As DataGridView
        Dim cbo As DataGridViewComboBoxCell

        If Loading = False AndAlso TypeOf DirectCast(sender, DataGridView).Item(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
            dgv = DirectCast(sender, DataGridView)
            cbo = CType(dgv.Item(e.ColumnIndex, e.RowIndex), DataGridViewComboBoxCell)

            ' Only a combo cell with a bound list clears its paired cell, and only under sync. A
            ' combo cell without a list, and any other cell, get e.Cancel False.
            If cbo.DataSource IsNot Nothing Then
                If _SyncHead.Checked And IsItemCell(dgv, e.ColumnIndex, e.RowIndex) Then
                    SyncCell(dgv, e.ColumnIndex, e.RowIndex).Value = ""
                End If
            Else
                e.Cancel = False
            End If
        Else
            e.Cancel = False
        End If

    End Sub

    ''' <summary>
    ''' 項目セル（同期・手入力の対象）かどうか。項目グリッドでは 1～3 段目（4 段目は文字位置）
    ''' </summary>
    Protected Overridable Function IsItemCell(dgv As DataGridView, col As Integer, row As Integer) As Boolean
        ' The grid and column are ignored here; the subclass uses them instead.
        Return row < 3
    End Function

    ''' <summary>
    ''' 項目選択時に表示名称を同期するセル。項目グリッドでは見出しグリッドの同じ位置
    ''' </summary>
    Protected Overridable Function SyncCell(dgv As DataGridView, col As Integer, row As Integer) As DataGridViewCell
        ' The head grid needs at least as many rows and columns as the item grid. The index order
        ' is column, then row.
        Return _dgvHead(col, row)
    End Function

End Class

'ドロップダウン設定用クラス（見出しグリッド無し：名称列と項目列が交互に並ぶグリッド用）
Public Class dgvDropDownSingleCells
    Inherits dgvDropDownCells

    ''' <summary>
    ''' 項目（コンボ）列のセルが対象
    ''' </summary>
    Protected Overrides Function IsItemCell(dgv As DataGridView, col As Integer, row As Integer) As Boolean
        ' Any cell in a combo column qualifies, on any row.
        Return TypeOf dgv.Columns(col) Is DataGridViewComboBoxColumn
    End Function

    ''' <summary>
    ''' 選択した項目は左隣の名称列へ同期する
    ''' </summary>
    Protected Overrides Function SyncCell(dgv As DataGridView, col As Integer, row As Integer) As DataGridViewCell
        ' The name column sits directly left of its item column. For example, an item in column 3
        ' is copied to column 2, so an item column at index 0 would have no partner.
        Return dgv(col - 1, row)
    End Function

End Class
