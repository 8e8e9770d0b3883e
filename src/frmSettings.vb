Imports System.IO
Imports System.Data.OleDb

Public Class frmSettings

#Region "メンバー変数"

    Public cLog As clsLog
    Private gPath As String = Application.StartupPath & "\"

    ' 設定ファイル dyn\X.xml（X）
    Private ReadOnly FileNames As String() = {"settings", "acr", "links", "stations"}

    ' 項目（ファイル, テーブル, 列, 表示名, 種類 t:文字 m:複数行 c:チェック）
    Private ReadOnly Items As String(,) = {
        {"settings", "MailAddress", "adr", "送信元メールアドレス", "t"},
        {"settings", "MailAddress", "mailname", "送信者名", "t"},
        {"settings", "RegTemp", "re-subject", "仮登録メール 件名", "t"},
        {"settings", "RegTemp", "re-body", "仮登録メール 本文", "m"},
        {"settings", "RegCommit", "re-subject", "本登録完了メール 件名", "t"},
        {"settings", "RegCommit", "re-body", "本登録完了メール 本文", "m"},
        {"settings", "AcNameReq", "subject", "アカウント名通知メール 件名", "t"},
        {"settings", "AcNameReq", "body", "アカウント名通知メール 本文", "m"},
        {"settings", "AdrReq", "subject", "メールアドレス変更確認メール 件名", "t"},
        {"settings", "AdrReq", "body", "メールアドレス変更確認メール 本文", "m"},
        {"settings", "AdrCommit", "subject", "メールアドレス変更完了メール 件名", "t"},
        {"settings", "AdrCommit", "body", "メールアドレス変更完了メール 本文", "m"},
        {"settings", "PwdReq", "subject", "パスワード再設定確認メール 件名", "t"},
        {"settings", "PwdReq", "body", "パスワード再設定確認メール 本文", "m"},
        {"settings", "PwdCommit", "subject", "パスワード再設定完了メール 件名", "t"},
        {"settings", "PwdCommit", "body", "パスワード再設定完了メール 本文", "m"},
        {"settings", "Inquiry", "subject", "お問い合わせメール（PC） 件名", "t"},
        {"settings", "Inquiry", "re-subject", "お問い合わせメール（PC） 返信件名", "t"},
        {"settings", "Inquiry", "re-body", "お問い合わせメール（PC） 返信本文", "m"},
        {"settings", "InquirySmf", "subject", "お問い合わせメール（スマートフォン） 件名", "t"},
        {"settings", "InquirySmf", "re-subject", "お問い合わせメール（スマートフォン） 返信件名", "t"},
        {"settings", "InquirySmf", "re-body", "お問い合わせメール（スマートフォン） 返信本文", "m"},
        {"settings", "Sign", "sign", "署名（PC）", "m"},
        {"settings", "SignSmf", "sign", "署名（スマートフォン）", "m"},
        {"acr", "Create", "show", "新規アカウント登録を使う", "c"},
        {"acr", "Member", "restriction", "会員限定の表示を使う", "c"},
        {"acr", "Login", "show", "未ログイン時も表示する", "c"},
        {"acr", "Reg", "url", "登録後の案内ページURL（PC）", "t"},
        {"acr", "Reg", "url_s", "登録後の案内ページURL（スマートフォン）", "t"},
        {"acr", "FixedWord", "word", "アカウント固定文字", "t"},
        {"acr", "AutoAcMail", "subject", "アカウント通知メール 件名", "t"},
        {"acr", "AutoAcMail", "subject_p", "アカウント再通知メール 件名（空欄時は件名）", "t"},
        {"acr", "AutoAcMail", "body", "アカウント通知メール 本文", "m"},
        {"acr", "AutoAcMail", "body_p", "アカウント再通知メール 本文（空欄時は本文）", "m"},
        {"acr", "AutoAcMail", "sign", "アカウント通知メール 署名", "m"},
        {"links", "TopPC", "link", "トップページ（PC）", "t"},
        {"links", "InqPC", "link", "お問い合わせページ（PC）", "t"},
        {"links", "RespPC", "link", "免責事項ページ（PC）", "t"},
        {"links", "PrivaPC", "link", "個人情報保護方針ページ（PC）", "t"},
        {"links", "CorpPC", "link", "会社概要ページ（PC）", "t"},
        {"links", "TopSMF", "link", "トップページ（スマートフォン）", "t"},
        {"links", "InqSMF", "link", "お問い合わせページ（スマートフォン）", "t"},
        {"links", "RespSMF", "link", "免責事項ページ（スマートフォン）", "t"},
        {"links", "PrivaSMF", "link", "個人情報保護方針ページ（スマートフォン）", "t"},
        {"links", "CorpSMF", "link", "会社概要ページ（スマートフォン）", "t"},
        {"stations", "StationSync", "Sync", "起動時に駅名マスタの HP表示 を動的表示へ写さない", "c"}}

    ' 項目ごとの入力コントロール（Items と同じ順）
    Private ItemControls As New List(Of Control)

    ' 読み込んだ設定ファイル（ファイル名 → DataSet）
    Private DsFiles As New Dictionary(Of String, DataSet)

    ' 検索条件セット一覧（lstSearchSet と同じ順）
    Private DtSearchSet As DataTable = Nothing

#End Region

#Region "初期化"

    Public Sub New()
        InitializeComponent()

        ' 項目ごとにラベルと入力欄を、ファイルごとのタブに並べる
        Dim y As New Dictionary(Of String, Integer) From {{"settings", 12}, {"acr", 12}, {"links", 12}, {"stations", 12}}
        ' The item's file name selects the tab, and y keeps a separate running top for each tab,
        ' so every tab's rows start at 12.
        Dim tabs As New Dictionary(Of String, TabPage) From {{"settings", tpMail}, {"acr", tpAccount}, {"links", tpLinks}, {"stations", tpOther}}
        For i As Integer = 0 To Items.GetUpperBound(0)
            Dim f As String = Items(i, 0)
            Dim ctl As Control
            ' Check boxes carry their own caption; text items get a label at x 12 and the input
            ' box at x 290.
            If Items(i, 4) = "c" Then
                ctl = New CheckBox
                ctl.Text = Items(i, 3)
                ctl.Location = New Point(12, y(f))
                ctl.Size = New Size(580, 22)
            Else
                Dim lbl As New Label
                lbl.AutoSize = True
                lbl.Location = New Point(12, y(f) + 3)
                lbl.Text = Items(i, 3)
                tabs(f).Controls.Add(lbl)

                Dim txt As New TextBox
                txt.Location = New Point(290, y(f))
                txt.Size = New Size(320, 20)
                ' Multiline boxes are 60 high, so the next row on that tab moves down 67 instead
                ' of about 27.
                If Items(i, 4) = "m" Then
                    txt.Multiline = True
                    txt.ScrollBars = ScrollBars.Vertical
                    txt.Height = 60
                End If
                ctl = txt
            End If
            ' Name combines file, table and column, such as settings_RegTemp_re-subject, which
            ' keeps same-named columns in different tables apart.
            ctl.Name = f & "_" & Items(i, 1) & "_" & Items(i, 2)
            tabs(f).Controls.Add(ctl)
            ItemControls.Add(ctl)
            ' Advances by the control's actual height plus a 7-pixel gap.
            y(f) += ctl.Height + 7
        Next
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitSet()
    End Sub

    ''' <summary>dyn\X.xml（無い場合は dyn\orig\X.xml）の値と検索条件セットの一覧を表示します。</summary>
    Public Sub InitSet()
        Try
            ' Cleared first so that a repeated call does not fail on Add with an existing key.
            DsFiles.Clear()
            For Each f As String In FileNames
                Dim ds As New DataSet
                If File.Exists(gPath & "dyn\" & f & ".xml") Then
                    ds.ReadXml(gPath & "dyn\" & f & ".xml")
                Else
                    ' If neither file exists, ReadXml throws and the catch below reports it; no
                    ' fields or search sets are filled on that call.
                    ds.ReadXml(gPath & "dyn\orig\" & f & ".xml")
                End If
                DsFiles.Add(f, ds)
            Next

            For i As Integer = 0 To Items.GetUpperBound(0)
                Dim v As String = ""
                ' Items(i,0) is always one of FileNames, so the lookup finds a DataSet loaded
                ' above; a missing table, an empty table or a missing column leaves the field
                ' blank.
                Dim dt As DataTable = DsFiles(Items(i, 0)).Tables(Items(i, 1))
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Columns.Contains(Items(i, 2)) Then
                    v = dt.Rows(0).Item(Items(i, 2)).ToString
                End If
                If TypeOf ItemControls(i) Is CheckBox Then
                    ' AllSave writes "True" or "False", and StringToBool reads those back.
                    CType(ItemControls(i), CheckBox).Checked = StringToBool(v)
                Else
                    ItemControls(i).Text = v
                End If
            Next

            ' Runs inside the same Try, so a database error here is reported as a failure to load
            ' the settings.
            SearchSetLoad()
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitSet】" & ex.Message)
            MsgBox("各種設定の読み込みに失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    Private Function StringToBool(arg As String) As Boolean
        Try
            ' A blank value gives False; CBool accepts "True"/"False" and numbers such as "1" or
            ' "0"; any other text throws and also yields False.
            Return If(Trim(arg) = "", False, CBool(arg))
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "保存"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        AllSave()
    End Sub

    ''' <summary>表示中の値を dyn\X.xml に書き込みます（読み込んだファイルの他の内容はそのまま）。</summary>
    Public Sub AllSave()
        Try
            ' Requires InitSet to have filled DsFiles, or the lookup throws and the catch reports
            ' a save failure; values go into the loaded DataSets, so tables and columns not listed
            ' in Items survive the save.
            For i As Integer = 0 To Items.GetUpperBound(0)
                Dim ds As DataSet = DsFiles(Items(i, 0))
                Dim dt As DataTable = ds.Tables(Items(i, 1))
                ' A table, column or first row that the loaded file lacks is created here, so that
                ' file gains the item on save.
                If dt Is Nothing Then dt = ds.Tables.Add(Items(i, 1))
                If Not dt.Columns.Contains(Items(i, 2)) Then dt.Columns.Add(Items(i, 2), GetType(String))
                If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow)

                If TypeOf ItemControls(i) Is CheckBox Then
                    ' Stored as "True" or "False".
                    dt.Rows(0).Item(Items(i, 2)) = CType(ItemControls(i), CheckBox).Checked.ToString
                Else
                    dt.Rows(0).Item(Items(i, 2)) = ItemControls(i).Text
                End If
            Next

            ' Files are written only after all items are set, but a failure during this loop can
            ' leave earlier files written and later ones not; a file read from dyn\orig is now
            ' written to dyn, so later loads use the dyn copy.
            For Each f As String In FileNames
                DsFiles(f).WriteXml(gPath & "dyn\" & f & ".xml")
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【AllSave】" & ex.Message)
            MsgBox("各種設定の保存に失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

#Region "検索条件セット"

    ''' <summary>SearchSet の行を一覧に表示します。</summary>
    Private Sub SearchSetLoad()
        ' Opened outside the Try, so the Finally closes only a connection that was actually
        ' obtained.
        Dim con As OleDbConnection = clsDB.OpenDB(False)
        Try
            ' The ORDER BY fixes the row order, and list index i and DtSearchSet row i then refer
            ' to the same set, which btnSearchEdit_Click relies on.
            DtSearchSet = clsDB.GetDataFromSql(con, "SELECT SetID, Syubetu, SetName, SetComment FROM SearchSet ORDER BY Syubetu, SortNo, SetID")
            lstSearchSet.Items.Clear()
            For Each dr As DataRow In DtSearchSet.Rows
                lstSearchSet.Items.Add(dr.Item("SetName").ToString)
            Next
        Finally
            clsDB.CloseDB(con)
        End Try
    End Sub

    ''' <summary>選んだ検索条件セットの名称・説明を frmSearchComment で変更し、OK なら SearchSet に保存します。</summary>
    Private Sub btnSearchEdit_Click(sender As Object, e As EventArgs) Handles btnSearchEdit.Click, lstSearchSet.DoubleClick
        Dim con As OleDbConnection = Nothing
        Try
            ' Bound to both the button and a double-click on the list; nothing happens without a
            ' selection.
            If lstSearchSet.SelectedIndex < 0 Then Exit Sub
            Dim dr As DataRow = DtSearchSet.Rows(lstSearchSet.SelectedIndex)

            Using fComment As New frmSearchComment
                fComment.SelectID = CInt(dr.Item("SetID"))
                fComment.SetName = dr.Item("SetName").ToString
                fComment.SetComment = dr.Item("SetComment").ToString
                ' Any result other than OK returns without touching the database.
                If fComment.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

                con = clsDB.OpenDB(False)
                ' OleDb binds ? placeholders by position, so the array order must stay SetName,
                ' SetComment, SetID to match the statement.
                Dim params As OleDbParameter() = {New OleDbParameter("SetName", fComment.SetName), New OleDbParameter("SetComment", fComment.SetComment), New OleDbParameter("SetID", fComment.SelectID)}
                ' The local row and the list text are updated only when UpdateData reports
                ' success, so the list stays in step with the table without a reload.
                If clsDB.UpdateData(con, "UPDATE SearchSet SET SetName = ?, SetComment = ? WHERE SetID = ?", params, True) Then
                    dr.Item("SetName") = fComment.SetName
                    dr.Item("SetComment") = fComment.SetComment
                    ' Replacing the item at the same index keeps the list aligned with
                    ' DtSearchSet.
                    lstSearchSet.Items(lstSearchSet.SelectedIndex) = fComment.SetName
                End If
            End Using
        Catch ex As Exception
            cLog.WriteLog("【エラー】【btnSearchEdit_Click】" & ex.Message)
            MsgBox("検索条件セットの変更に失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        Finally
            clsDB.CloseDB(con)
        End Try
    End Sub

#End Region

#Region "閉じる"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
