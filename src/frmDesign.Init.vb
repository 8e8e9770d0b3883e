' Sets up the design form from saved XML files and writes the window layout back when the form
' closes. InitSet is the entry point. It loads design.xml into DsDesignSet and adds any tables or
' columns an older file lacks. It loads the species list, wires the grid helper objects and calls
' frmSet so the fSet routines copy row 0 of each table into the controls. It then restores window
' size, position, state and splitter position from design_state.xml, clamping them to the primary
' screen. FormClosing writes those values back, and the Loan radio handler swaps the five loan
' tables in and out of one shared set of input controls.
Imports dreamZip
Imports dream_tools
Imports System.IO

Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

#Region "初期処理"

    ''' <summary>
    ''' Runs the whole start-up in one Try, so any failure in a step or in an fSet routine is logged
    ''' and reported with a single message box. The WaitCursor set here is only put back by
    ''' frmDesign_Shown. Loading is set False after the Try whatever happens, which is what lets the
    ''' radio handler start saving edits.
    ''' </summary>
    Public Sub InitSet()
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Makes sure gPath ends with a backslash, because every path below is built by plain
            ' concatenation; for example "C:\app" becomes "C:\app\".
            If gPath.Substring(gPath.Length - 1, 1) <> "\" Then
                gPath = gPath + "\"
            End If
            tcSettings.Multiline = True
            '読み込み
            DsDesignSet.ReadXml(gPath + "dyn\design.xml")
            '②全体枠タブ 広告HP公開日・追加
            Dim table As DataTable
            ' Each of these Is Nothing checks adds a one-row table with default values when
            ' design.xml comes from a layout without it. This way the fSet routines can always
            ' read Rows(0) of these tables.
            If DsDesignSet.Tables("DateShow") Is Nothing Then
                table = New DataTable
                table.TableName = "DateShow"
                table.Columns.Add("show", Type.GetType("System.String"))
                table.Rows.Add("False")
                DsDesignSet.Tables.Add(table)
            End If
            ''end
            '③資金計画タブ 資金計画説明追加
            If DsDesignSet.Tables("Inquiry") Is Nothing Then
                table = New DataTable
                table.TableName = "Inquiry"
                table.Columns.Add("detail", Type.GetType("System.String"))
                table.Rows.Add("False")
                DsDesignSet.Tables.Add(table)
            End If
            ''end
            ' 2015/07/15 全世帯の路線価日付欄表示追加
            '路線価表示欄がない場合古いxmlファイル読み込みと判断し、追加してデフォルト値を設定する
            If DsDesignSet.Tables("MapList") Is Nothing Then
                ' A brand new MapList table is created with both columns, so the separate limit
                ' check below only acts on a MapList read from the file without that column.
                table = New DataTable
                table.TableName = "MapList"
                table.Columns.Add("show", Type.GetType("System.String"))
                table.Columns.Add("limit", Type.GetType("System.Int32"))
                table.Rows.Add("False", 0)
                DsDesignSet.Tables.Add(table)
            End If

            '土地・地域 割引額以下の非表示処理行追加
            If DsDesignSet.Tables("MapList").Columns("limit") Is Nothing Then
                ' Adding a column to an existing table leaves it empty in the rows already there,
                ' so row 0 is set to 0 explicitly; fSet4 reads this value into nmcMkLimit. This
                ' assumes the read table has at least one row.
                Dim dt As DataTable = DsDesignSet.Tables("MapList")
                dt.Columns.Add("limit", Type.GetType("System.Int32"))
                dt.Rows(0)("limit") = 0
            End If
            '利回り追加
            If DsDesignSet.Tables("Interests") Is Nothing Then
                ' The default explanatory text is stored as three lines joined with vbNewLine, and
                ' fSet6 shows it unchanged in txtInterests.
                table = New DataTable
                table.TableName = "Interests"
                table.Columns.Add("explan", Type.GetType("System.String"))
                table.Rows.Add("※利回りは、１年間の賃料収入を除して求めたものです。" + vbNewLine _
                                    + "※表示の賃料収入が将来にわたり確実に得られる保証はございません。" + vbNewLine _
                                    + "※利回りは、公租公課・共益費等、該当物件を維持するために必要な費用を控除する前の収入で計算しています。")
                DsDesignSet.Tables.Add(table)
            End If
            '  2015/07/19 シミュレーション追加
            For i As Integer = 1 To 5
                ' Tables Loan1 to Loan5 are checked one by one, so a file that has only some of
                ' them gets just the missing ones. Each new table gets a single row with show
                ' "False", deposit 0, bonus 0, rate 2.4, period 35 and bonusshow "false".
                If DsDesignSet.Tables("Loan" + CStr(i)) Is Nothing Then
                    table = New DataTable
                    table.TableName = "Loan" + CStr(i)
                    table.Columns.Add("show", Type.GetType("System.String"))
                    table.Columns.Add("deposit", Type.GetType("System.Int32"))
                    table.Columns.Add("bonus", Type.GetType("System.Int32"))
                    table.Columns.Add("rate", Type.GetType("System.Decimal"))
                    table.Columns.Add("period", Type.GetType("System.Int32"))
                    table.Columns.Add("bonusshow", Type.GetType("System.String"))
                    table.Rows.Add("False", 0, 0, 2.4, 35, "false")
                    DsDesignSet.Tables.Add(table)
                End If
            Next
            '種別データを取得
            DtSyubetu = get_Syubetu()


            '動的コントロールを作成
            cDdcList = New dgvDropDownCells
            ' Each dgvDropDownCells helper gets a header grid, an item grid, the check box that
            ' keeps them in sync, and the current Loading flag. Loading is copied as it is now, so
            ' a later change to the form's Loading is not seen by the helpers through this
            ' assignment.
            cDdcList.dgvHead = grdListHead
            cDdcList.dgvItem = grdListItem
            cDdcList.SyncHead = chkSyncHead
            cDdcList.Loading = Loading

            cDdcDetail = New dgvDropDownCells
            cDdcDetail.dgvHead = grdDetailHead
            cDdcDetail.dgvItem = grdDetailItem
            cDdcDetail.SyncHead = chkSyncHead2
            cDdcDetail.Loading = Loading

            ' The single-cell helpers take only an item grid. The bottom detail grid shares
            ' chkSyncHead2 with the detail helper above, and the two SMF grids each have their own
            ' check box.
            cDdcBottom = New dgvDropDownSingleCells
            cDdcBottom.dgvItem = grdDetailBottom
            cDdcBottom.SyncHead = chkSyncHead2
            cDdcBottom.Loading = Loading
            cDdcListSMF = New dgvDropDownSingleCells
            cDdcListSMF.dgvItem = grdListItemSMF
            cDdcListSMF.SyncHead = chkSyncHead3
            cDdcListSMF.Loading = Loading
            cDdcDetailSMF = New dgvDropDownSingleCells
            cDdcDetailSMF.dgvItem = grdDetailItemSMF
            cDdcDetailSMF.SyncHead = chkSyncHead4
            cDdcDetailSMF.Loading = Loading
            tcSettings.TabPages("tabListItems").Visible = True
            tcSettings.TabPages("tabDetailItems").Visible = True
            tcSettings.TabPages("tabListItemsSMF").Visible = True
            tcSettings.TabPages("tabDetailItemsSMF").Visible = True
            ' When no saved window state exists, the data set is only named, and every window
            ' value below falls back to the defaults written by the column checks.
            If System.IO.File.Exists(gPath + "dyn\design_state.xml") = True Then
                DsDesignState.ReadXml(gPath + "dyn\design_state.xml")
            Else
                DsDesignState.DataSetName = "WindowState"
            End If
            ' The fSet routines run before the window state is applied, so the controls are
            ' already filled when the layout is restored.
            frmSet()
            ' Each missing state column is added and given a default in row 0, and the value is
            ' read back from the table straight away. The same code therefore handles both the
            ' first run and later runs.
            If DsDesignState.Tables(DesignState).Columns("orientation") Is Nothing Then
                DsDesignState.Tables(DesignState).Columns.Add("orientation", Type.GetType("System.String"))
                DsDesignState.Tables(DesignState).Rows(0).Item("orientation") = "True"
            End If
            ' ChangeSplitOrientation acts on SplitOrientation, so the string must be set first;
            ' the default "True" is used when the column was missing.
            SplitOrientation = DsDesignState.Tables(DesignState).Rows(0)("orientation").ToString
            ChangeSplitOrientation()
            '2014/11/21 add スタイル設計画面の初期サイズ変更(標準モードの半分よりも小さくなる場合)START
            If DsDesignState.Tables(DesignState).Columns("window_height") Is Nothing Then
                DsDesignState.Tables(DesignState).Columns.Add("window_height", Type.GetType("System.Int32"))
                DsDesignState.Tables(DesignState).Rows(0).Item("window_height") = 604
            End If
            Me.Height = DsDesignState.Tables(DesignState).Rows(0).Item("window_height")
            WindowHeight = Me.Height

            If DsDesignState.Tables(DesignState).Columns("window_width") Is Nothing Then
                DsDesignState.Tables(DesignState).Columns.Add("window_width", Type.GetType("System.Int32"))
                DsDesignState.Tables(DesignState).Rows(0).Item("window_width") = 808
            End If
            Me.Width = DsDesignState.Tables(DesignState).Rows(0).Item("window_width")
            WindowWidth = Me.Width

            Dim ScreenBounds As Rectangle = Screen.PrimaryScreen.Bounds
            ' nHeight and nWidth are the free space left on the primary screen. For example, a
            ' screen 1080 high with a window 604 high gives 476, and the default vertical position
            ' is half of that, 238, which centres the window.
            Dim nHeight As Integer = ScreenBounds.Height - WindowHeight
            Dim nWidth As Integer = ScreenBounds.Width - WindowWidth
            ' A window taller than the screen is shrunk to the screen height and pinned to the
            ' top. In that case the saved window_hpos is neither read nor created.
            If nHeight < 0 Then
                Me.Height = ScreenBounds.Height
                WindowHeight = ScreenBounds.Height
                WindowPosH = 0
            Else
                If DsDesignState.Tables(DesignState).Columns("window_hpos") Is Nothing Then
                    DsDesignState.Tables(DesignState).Columns.Add("window_hpos", Type.GetType("System.Int32"))
                    DsDesignState.Tables(DesignState).Rows(0).Item("window_hpos") = nHeight / 2
                End If
                WindowPosH = DsDesignState.Tables(DesignState).Rows(0).Item("window_hpos")
                ' Keeps the saved position on screen. With a screen 1080 high, a window 604 high
                ' and a saved position of 600, the bottom edge would be at 1204, so the position
                ' is pulled up to 1080 - 604 = 476.
                If WindowPosH < 0 Then
                    WindowPosH = 0
                ElseIf WindowPosH + WindowHeight > ScreenBounds.Height Then
                    WindowPosH = ScreenBounds.Height - WindowHeight
                End If
            End If
            ' Does the same as the height branch for the width: an oversized window is shrunk to
            ' the screen width and placed at the left edge, and otherwise the saved window_wpos is
            ' clamped so the right edge stays on screen.
            If nWidth < 0 Then
                Me.Width = ScreenBounds.Width
                WindowWidth = ScreenBounds.Width
                WindowPosW = 0
            Else
                If DsDesignState.Tables(DesignState).Columns("window_wpos") Is Nothing Then
                    DsDesignState.Tables(DesignState).Columns.Add("window_wpos", Type.GetType("System.Int32"))
                    DsDesignState.Tables(DesignState).Rows(0).Item("window_wpos") = nWidth / 2
                End If
                WindowPosW = DsDesignState.Tables(DesignState).Rows(0).Item("window_wpos")
                If WindowPosW < 0 Then
                    WindowPosW = 0
                ElseIf WindowPosW + WindowWidth > ScreenBounds.Width Then
                    WindowPosW = ScreenBounds.Width - WindowWidth
                End If
            End If
            Me.SetDesktopLocation(WindowPosW, WindowPosH)
            If DsDesignState.Tables(DesignState).Columns("window_state") Is Nothing Then
                DsDesignState.Tables(DesignState).Columns.Add("window_state", Type.GetType("System.Int32"))
                ' The state is stored as an integer column, and the Int32 value read back is
                ' assigned to WindowState.
                DsDesignState.Tables(DesignState).Rows(0).Item("window_state") = FormWindowState.Normal
            End If
            Me.WindowState = DsDesignState.Tables(DesignState).Rows(0).Item("window_state")
            If DsDesignState.Tables(DesignState).Columns("panel_distance") Is Nothing Then
                DsDesignState.Tables(DesignState).Columns.Add("panel_distance", Type.GetType("System.Int32"))
                ' The first default is the splitter distance the form already has, so a first run
                ' keeps that layout.
                DsDesignState.Tables(DesignState).Rows(0).Item("panel_distance") = SplitContainer1.SplitterDistance
            End If
            SplitContainer1.SplitterDistance = DsDesignState.Tables(DesignState).Rows(0).Item("panel_distance")

            'ヘッダーのキャッシュ対策
            If File.Exists(gPath & "dyn\work\p\head.html") = False Then
                ' head.html is copied into the p subfolder only when no copy is there yet, and the
                ' browser always opens the copy rather than the work file. The existing comment
                ' says this is done for the header cache.
                File.Copy(gPath & "dyn\work\head.html", gPath & "dyn\work\p\head.html", True)
            End If
            wbMain.Navigate(gPath & "dyn\work\p\head.html")

        Catch ex As Exception
            ' Steps after the failing one are skipped. The form still opens with whatever was
            ' loaded up to that point, because this method does not close it.
            cLog.WriteLog("【エラー】【InitSet】" & ex.Message)
            MsgBox("初期処理中にエラーが発生しました。", MsgBoxStyle.Critical, "起動エラー")
        Finally
            ' Disposing here means DtSyubetu is only ever valid while frmSet runs. Code that runs
            ' later and needs the species names has to call get_Syubetu again.
            If DtSyubetu IsNot Nothing Then
                DtSyubetu.Dispose()
            End If
            DtSyubetu = Nothing
        End Try
        Loading = False

    End Sub

    Private Sub frmSet()

        ' Runs fSet1 to fSet15 and then CssSet in a fixed order. fSet1 to fSet8 log and rethrow,
        ' and fSet9 and fSet10 have no handler, so a failure stops the chain and goes up to
        ' InitSet's Catch.
        fSet1() : fSet2() : fSet3() : fSet4()
        fSet5() : fSet6() : fSet7() : fSet8()
        fSet9() : fSet10() : fSet11() : fSet12()
        fSet13() : fSet14() : fSet15() : CssSet()
    End Sub

    Private Sub frmDesign_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Moves focus to the first colour control and puts back the cursor that InitSet left as
        ' WaitCursor. It then hides the owner form, which needs the form to have been shown with
        ' an Owner set.
        Me.ccMenuBack.Focus()
        Me.Cursor = Cursors.Default
        Owner.Hide()
    End Sub

    Private Sub frmDesign_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Records the size and location once the user finishes a move or resize. These fields, not
        ' the live form, are what FormClosing saves, and they start from the values worked out in
        ' InitSet.
        WindowHeight = Me.Height
        WindowWidth = Me.Width
        WindowPosH = Me.Location.Y
        WindowPosW = Me.Location.X
    End Sub
#End Region

#Region "終了処理"

    ''' <summary>
    ''' Per the existing comment, the two image lists are cleared before anything is saved. The
    ''' check box states, orientation, window bounds and splitter distance are then written to row 0
    ''' of the state table and the file is rewritten. Errors are logged and shown, but closing is
    ''' not cancelled.
    ''' </summary>
    Private Sub frmDesign_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' ###メモ### 2014/02/09 CLEAR一覧のincludeでImageDropDown作成をAsyncに変更
            '  こちらのプロセスを終了する前に、ImageDropDownに関する処理を中止する
            '  中止の処理を追わず、中央に子carouselのDropDown処理が走っている状態でHPを切り替えると
            '  新HPに→子carousel描画処理が飛ばされる
            '      →また同じ子carouselからのコールバックが始まるが、Clear処理のため今度はTableNameが存在しない
            '      →Exception
            icSearchAnime.Clear()
            icImgAnime.Clear()

            ' These four headsync columns are written without a check for whether they exist, so
            ' they must already be in the state table when the form closes.
            DsDesignState.Tables(DesignState).Rows(0).Item("headsync") = chkSyncHead.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0).Item("headsync_det") = chkSyncHead2.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0).Item("headsync_smf") = chkSyncHead3.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0).Item("headsync_det_smf") = chkSyncHead4.Checked.ToString
            DsDesignState.Tables(DesignState).Rows(0).Item("orientation") = SplitOrientation.ToString
            ' A minimised form is saved as FormWindowState.Normal so it never reopens
            ' minimised; Maximized is kept.
            If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
                ' Normal is stored as the integer read back at start-up, matching the Int32
                ' window_state column created in InitSet.
                DsDesignState.Tables(DesignState).Rows(0).Item("window_state") = CInt(FormWindowState.Normal)
            Else
                DsDesignState.Tables(DesignState).Rows(0).Item("window_state") = CInt(Me.WindowState)
            End If
            ' Size and position come from the ResizeEnd fields, so a form that was never moved or
            ' resized saves the clamped values from InitSet.
            DsDesignState.Tables(DesignState).Rows(0).Item("window_height") = WindowHeight
            DsDesignState.Tables(DesignState).Rows(0).Item("window_width") = WindowWidth
            DsDesignState.Tables(DesignState).Rows(0).Item("window_hpos") = WindowPosH
            DsDesignState.Tables(DesignState).Rows(0).Item("window_wpos") = WindowPosW
            DsDesignState.Tables(DesignState).Rows(0).Item("panel_distance") = SplitContainer1.SplitterDistance
            DsDesignState.WriteXml(gPath + "dyn\design_state.xml")
        Catch ex As Exception
            cLog.WriteLog("【エラー】【frmDesign_FormClosing】" & ex.Message)
            MsgBox("終了処理中にエラーが発生しました。", MsgBoxStyle.Critical, "画面終了エラー")
        End Try
    End Sub
#End Region

    'ヘッダー
    Private Sub fSet1()
        Try
            ccMenuBack.txtColor.Text = DsDesignSet.Tables("HeaderMenu").Rows(0)("backcolor").ToString
            ccMenuFont.txtColor.Text = DsDesignSet.Tables("HeaderMenu").Rows(0)("fontcolor").ToString
            ccAccount.txtColor.Text = DsDesignSet.Tables("HeaderMenu").Rows(0)("accolor").ToString
            ccActFont.txtColor.Text = DsDesignSet.Tables("UpdateDate").Rows(0)("actcolor").ToString
            ccNextFont.txtColor.Text = DsDesignSet.Tables("UpdateDate").Rows(0)("nextcolor").ToString
            ccAllFont.txtColor.Text = DsDesignSet.Tables("All").Rows(0)("fontcolor").ToString
            txtAllFont.Text = DsDesignSet.Tables("All").Rows(0)("fonttype").ToString
            ' StringToInt turns the stored text into the number for the font size control.
            nmcAllFont.Value = StringToInt(DsDesignSet.Tables("All").Rows(0)("fontsize").ToString)
            ccHeadUnder.txtColor.Text = DsDesignSet.Tables("HeadUnder").Rows(0)("linecolor").ToString
            txtCopyRight.Text = DsDesignSet.Tables("CopyRight").Rows(0)("copyright").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet1】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '沿線
    Private Sub fSet2()
        ' Loads the background colour, text colour and font size for the Ensen section from row 0
        ' of its table.
        Try
            ccEnsenBack.txtColor.Text = DsDesignSet.Tables("Ensen").Rows(0)("backcolor").ToString
            ccEnsenFont.txtColor.Text = DsDesignSet.Tables("Ensen").Rows(0)("fontcolor").ToString
            nmcEnsenFont.Value = StringToInt(DsDesignSet.Tables("Ensen").Rows(0)("fontsize").ToString)
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet2】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '検索条件
    Private Sub fSet3()
        ' Loads only the background colour of the Search table.
        Try
            ccSearchBack.txtColor.Text = DsDesignSet.Tables("Search").Rows(0)("backcolor").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet3】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '一覧
    Private Sub fSet4()
        ' Fills the list colour controls, the MapList show check box and the limit value. InitSet
        ' guarantees these always exist, even for older files.
        Try
            ccSortBack.txtColor.Text = DsDesignSet.Tables("ListBackColor").Rows(0)("sort").ToString
            ccItemBack.txtColor.Text = DsDesignSet.Tables("ListBackColor").Rows(0)("item").ToString
            ccSelectBack.txtColor.Text = DsDesignSet.Tables("ListBackColor").Rows(0)("select").ToString
            ccIconBack.txtColor.Text = DsDesignSet.Tables("ListBackColor").Rows(0)("icon").ToString
            ccHoverBack.txtColor.Text = DsDesignSet.Tables("ListBackColor").Rows(0)("hover").ToString
            ccListBorder.txtColor.Text = DsDesignSet.Tables("ListBorder").Rows(0)("color").ToString
            ' 2015/07/15 全世帯の路線価日付欄表示追加
            chkMapList.Checked = StringToBool(DsDesignSet.Tables("MapList").Rows(0)("show").ToString)
            '土地・地域 割引額以下の非表示処理
            nmcMkLimit.Value = DsDesignSet.Tables("MapList").Rows(0)("limit").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet4】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '単純
    Private Sub fSet5()
        Try
            ' Loads the border colour of the SimpleBorder table.
            ccSimpleBorder.txtColor.Text = DsDesignSet.Tables("SimpleBorder").Rows(0)("color").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet5】" & ex.Message)
            Throw ex
        End Try
    End Sub
    '単純
    '  全体枠下
    Private Sub fSet6()
        ' Fills the overall-frame controls, including the three tables that InitSet may have added
        ' (Inquiry, DateShow and Interests). It then sets up the shared loan input fields from
        ' Loan1.
        Try
            ccUpperHeadBack.txtColor.Text = DsDesignSet.Tables("UpperInfo").Rows(0)("headbackcolor").ToString
            ccUpperItemBack.txtColor.Text = DsDesignSet.Tables("UpperInfo").Rows(0)("itembackcolor").ToString
            ccUpperBorder.txtColor.Text = DsDesignSet.Tables("UpperInfo").Rows(0)("bordercolor").ToString
            ccEmphasisBack.txtColor.Text = DsDesignSet.Tables("Emphasis").Rows(0)("backcolor").ToString
            ccEmphasisBorder.txtColor.Text = DsDesignSet.Tables("Emphasis").Rows(0)("bordercolor").ToString
            ccEmphasisFont.txtColor.Text = DsDesignSet.Tables("Emphasis").Rows(0)("fontcolor").ToString
            ccGoodBorder.txtColor.Text = DsDesignSet.Tables("Good").Rows(0)("bordercolor").ToString
            ccUnderBack.txtColor.Text = DsDesignSet.Tables("UnderInfo").Rows(0)("backcolor").ToString
            ccUnderBorder.txtColor.Text = DsDesignSet.Tables("UnderInfo").Rows(0)("bordercolor").ToString
            chkMap.Checked = StringToBool(DsDesignSet.Tables("Map").Rows(0)("show").ToString)
            ccMapBorder.txtColor.Text = DsDesignSet.Tables("Map").Rows(0)("bordercolor").ToString
            chkInquiry.Checked = StringToBool(DsDesignSet.Tables("Inquiry").Rows(0)("detail").ToString)
            ccInquiryBack.txtColor.Text = DsDesignSet.Tables("InquiryItem").Rows(0)("backcolor").ToString
            ccInquiryBorder.txtColor.Text = DsDesignSet.Tables("InquiryItem").Rows(0)("bordercolor").ToString
            chkUpdateDate.Checked = StringToBool(DsDesignSet.Tables("DateShow").Rows(0)("show").ToString)
            txtInterests.Text = DsDesignSet.Tables("Interests").Rows(0)("explan").ToString

            '【共通】資金計画の種別の名前を取得できている場合、種別名を設定する
            If Not (DtSyubetu Is Nothing) Then
                chkLoan1.Text = DtSyubetu.Rows(0).Item("種別").ToString
                chkLoan2.Text = DtSyubetu.Rows(1).Item("種別").ToString
                chkLoan3.Text = DtSyubetu.Rows(2).Item("種別").ToString
                chkLoan4.Text = DtSyubetu.Rows(3).Item("種別").ToString
                chkLoan5.Text = DtSyubetu.Rows(4).Item("種別").ToString
                rdbLoan1.Text = DtSyubetu.Rows(0).Item("種別").ToString
                rdbLoan2.Text = DtSyubetu.Rows(1).Item("種別").ToString
                rdbLoan3.Text = DtSyubetu.Rows(2).Item("種別").ToString
                rdbLoan4.Text = DtSyubetu.Rows(3).Item("種別").ToString
                rdbLoan5.Text = DtSyubetu.Rows(4).Item("種別").ToString
            End If

            chkLoan1.Checked = StringToBool(DsDesignSet.Tables("Loan1").Rows(0)("show").ToString)
            chkLoan2.Checked = StringToBool(DsDesignSet.Tables("Loan2").Rows(0)("show").ToString)
            chkLoan3.Checked = StringToBool(DsDesignSet.Tables("Loan3").Rows(0)("show").ToString)
            chkLoan4.Checked = StringToBool(DsDesignSet.Tables("Loan4").Rows(0)("show").ToString)
            chkLoan5.Checked = StringToBool(DsDesignSet.Tables("Loan5").Rows(0)("show").ToString)
            ' Selects the first loan so the shared fields below show Loan1. This runs during
            ' InitSet, before Loading is set False, so the radio handler does not yet save
            ' anything.
            rdbLoan1.Checked = True

            ' Only Loan1 is loaded into the shared fields here. The other four tables are shown
            ' only when their radio button is selected.
            txtDeposit.Text = DsDesignSet.Tables("Loan1").Rows(0)("deposit").ToString
            txtBonus.Text = DsDesignSet.Tables("Loan1").Rows(0)("bonus").ToString
            nmcRate.Value = DsDesignSet.Tables("Loan1").Rows(0)("rate").ToString
            nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan1").Rows(0)("period").ToString)
            chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan1").Rows(0)("bonusshow").ToString)

        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet6】" & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 【資金計画】シミュレーション条件の種類ボタン変更処理
    ''' </summary>
    ''' <param name="sender">当該オブジェクト</param>
    ''' <param name="e">全てのデータ項目を含む</param>
    Private Sub rdbLoan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLoan1.CheckedChanged, rdbLoan2.CheckedChanged _
        , rdbLoan3.CheckedChanged, rdbLoan5.CheckedChanged, rdbLoan4.CheckedChanged

        ' Runs for each radio button whose state changes. The sender's digit names the Loan table
        ' that the current field values are saved into. The fields are then reloaded from
        ' whichever button is checked at that moment. When Loading is True, nothing is saved or
        ' loaded.
        Try
            If Me.Loading <> True Then

                'チェックボタンの変更内容を確認する
                Dim rdb As RadioButton = CType(sender, RadioButton)
                '名前より変更しなかったチェックボタンを特定する。Rのすぐ後ろの文字を1～5に変化すればテーブル名に。
                Dim RadioNum As String = Replace(rdb.Name, "rdbLoan", "")
                '前のチェックの入力値を保存する
                DsDesignSet.Tables("Loan" + RadioNum).Rows(0)("deposit") = txtDeposit.Text
                DsDesignSet.Tables("Loan" + RadioNum).Rows(0)("bonus") = txtBonus.Text
                DsDesignSet.Tables("Loan" + RadioNum).Rows(0)("rate") = nmcRate.Value
                DsDesignSet.Tables("Loan" + RadioNum).Rows(0)("period") = nmcPeriod.Value
                DsDesignSet.Tables("Loan" + RadioNum).Rows(0)("bonusshow") = chkBonusShow.Checked

                'チェックされているデータを探し、データを表示する
                Select Case True
                    Case rdbLoan1.Checked
                        txtDeposit.Text = DsDesignSet.Tables("Loan1").Rows(0)("deposit").ToString
                        txtBonus.Text = DsDesignSet.Tables("Loan1").Rows(0)("bonus").ToString
                        nmcRate.Value = DsDesignSet.Tables("Loan1").Rows(0)("rate").ToString
                        nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan1").Rows(0)("period").ToString)
                        chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan1").Rows(0)("bonusshow").ToString)
                    Case rdbLoan2.Checked
                        txtDeposit.Text = DsDesignSet.Tables("Loan2").Rows(0)("deposit").ToString
                        txtBonus.Text = DsDesignSet.Tables("Loan2").Rows(0)("bonus").ToString
                        nmcRate.Value = DsDesignSet.Tables("Loan2").Rows(0)("rate").ToString
                        nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan2").Rows(0)("period").ToString)
                        chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan2").Rows(0)("bonusshow").ToString)

                    Case rdbLoan3.Checked
                        txtDeposit.Text = DsDesignSet.Tables("Loan3").Rows(0)("deposit").ToString
                        txtBonus.Text = DsDesignSet.Tables("Loan3").Rows(0)("bonus").ToString
                        nmcRate.Value = DsDesignSet.Tables("Loan3").Rows(0)("rate").ToString
                        nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan3").Rows(0)("period").ToString)
                        chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan3").Rows(0)("bonusshow").ToString)

                    Case rdbLoan4.Checked
                        txtDeposit.Text = DsDesignSet.Tables("Loan4").Rows(0)("deposit").ToString
                        txtBonus.Text = DsDesignSet.Tables("Loan4").Rows(0)("bonus").ToString
                        nmcRate.Value = DsDesignSet.Tables("Loan4").Rows(0)("rate").ToString
                        nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan4").Rows(0)("period").ToString)
                        chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan4").Rows(0)("bonusshow").ToString)

                    Case rdbLoan5.Checked
                        txtDeposit.Text = DsDesignSet.Tables("Loan5").Rows(0)("deposit").ToString
                        txtBonus.Text = DsDesignSet.Tables("Loan5").Rows(0)("bonus").ToString
                        nmcRate.Value = DsDesignSet.Tables("Loan5").Rows(0)("rate").ToString
                        nmcPeriod.Value = CInt(DsDesignSet.Tables("Loan5").Rows(0)("period").ToString)
                        chkBonusShow.Checked = StringToBool(DsDesignSet.Tables("Loan5").Rows(0)("bonusshow").ToString)

                End Select
            End If
        Catch ex As Exception
            ' A failure here is shown to the user but not thrown again, so the form stays open.
            cLog.WriteLog("【エラー】【rdbLoan_CheckedChanged】" & ex.Message)
            MsgBox("データ読み込みエラーが発生しました。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    '詳細
    '  全体枠下
    Private Sub fSet7()
        Try
            ' Loads the collected-view and single-view background colours.
            ccDetCollectBack.txtColor.Text = DsDesignSet.Tables("Collect").Rows(0)("backcolor").ToString
            ccDetSingleBack.txtColor.Text = DsDesignSet.Tables("Single").Rows(0)("backcolor").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet7】" & ex.Message)
            Throw ex
        End Try
    End Sub

    '共通その他
    Private Sub fSet8()
        Try
            ' Loads the price text colour, the other border colour, and the company and area
            ' names.
            ccPriceFont.txtColor.Text = DsDesignSet.Tables("Price").Rows(0)("fontcolor").ToString
            ccOtherBorder.txtColor.Text = DsDesignSet.Tables("Other").Rows(0)("bordercolor").ToString
            txtCompany.Text = DsDesignSet.Tables("Company").Rows(0)("name").ToString
            txtArea.Text = DsDesignSet.Tables("Area").Rows(0)("name").ToString
        Catch ex As Exception
            cLog.WriteLog("【エラー】【fSet8】" & ex.Message)
            Throw ex
        End Try
    End Sub
    '④custom_footer編集
    Private Sub fSet9()
        ' Reads the custom footer text through cEnc from the parts folder rather than from
        ' DsDesignSet. Any error goes straight up to InitSet.
        txtCustomFooter.Text = cEnc.FileRead(gPath & "dyn\parts\custom_footer.txt", False)
    End Sub

    '⑤電話連絡情報編集
    Private Sub fSet10()
        ' Shows the phone number from row 0 of the Tel table.
        txtTel.Text = DsDesignSet.Tables("Tel").Rows(0)("number").ToString
    End Sub

#Region "HP切り替えのための処理"
    ''' <summary>
    ''' Opens a connection, reads the whole species master sorted by species number, and returns it.
    ''' The Finally block closes the connection both after the Return and after a rethrown error.
    ''' The caller owns the returned table, and InitSet disposes it.
    ''' </summary>
    Private Function get_Syubetu() As DataTable
        Dim dbconn As OleDb.OleDbConnection = Nothing
        Dim dt_syubetu As DataTable = Nothing
        Try
            'DB接続
            dbconn = clsDB.OpenDB(False)

            'データ件数確認
            dt_syubetu = clsDB.GetDataFromSql(dbconn, "SELECT * FROM B_種別マスタ ORDER BY 種別番号")

            Return dt_syubetu
        Catch ex As Exception
            cLog.WriteLog("【エラー】【get_Syubetu】" & ex.Message)
            Throw ex
        Finally
            clsDB.CloseDB(dbconn)
        End Try
    End Function

#End Region

End Class
