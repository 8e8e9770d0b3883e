Imports System.IO

Public Class frmServer

#Region "メンバー変数"

    Public cLog As clsLog
    ''' <summary>
    ''' Used with EncKey in both InitSet and AllSave, so a value that AllSave writes reads back in
    ''' InitSet only while the key stays the same.
    ''' </summary>
    Private cEnc As New dream_tools.cTEA
    ''' <summary>
    ''' Base folder for dyn\srv.xml and dyn\orig\srv_check; it ends with a backslash, so the paths
    ''' below are plain concatenation.
    ''' </summary>
    Private gPath As String = Application.StartupPath & "\"

    ' アップロード時の復号と同じキー
    Private Const EncKey As String = "<ENCRYPTION_KEY>"

    ' srv.xml の項目（テーブル, 列, 表示名, 暗号化 "1"）。ssl は type を先頭の列にする（アップロード時に Item(0) を確認）
    Private ReadOnly Items As String(,) = {
        {"ftp", "sv", "FTPサーバ", "1"},
        {"ftp", "nm", "FTPユーザー名", "1"},
        {"ftp", "ps", "FTPパスワード", "1"},
        {"ftp", "ts", "FTPタイムアウト（秒）", "0"},
        {"sql", "sv", "SQLサーバ", "1"},
        {"sql", "nm", "SQLユーザー名", "1"},
        {"sql", "ps", "SQLパスワード", "1"},
        {"sql", "svt", "SQL接続先（空欄時 SQLサーバ）", "1"},
        {"sql", "bdb", "DB名 b（空欄時 dreamb_ユーザー名）", "1"},
        {"sql", "cdb", "DB名 c（空欄時 dreamc_ユーザー名）", "1"},
        {"sql", "acdb", "DB名 ac（空欄時 dreamac_ユーザー名）", "1"},
        {"ssl", "type", "SSLを使用する", "0"},
        {"ssl", "name", "SSLアドレス", "0"},
        {"static", "path", "静的ページのパス", "1"},
        {"domain", "name", "ドメイン名", "1"}}

    ' 項目ごとの入力コントロール（Items と同じ順）
    Private ItemControls As New List(Of Control)

#End Region

#Region "初期化"

    Public Sub New()
        InitializeComponent()

        ' 項目ごとにラベルと入力欄を並べる
        For i As Integer = 0 To Items.GetUpperBound(0)
            Dim lbl As New Label
            lbl.AutoSize = True
            lbl.Location = New Point(12, 15 + i * 27)
            lbl.Text = Items(i, 2)
            pnlItems.Controls.Add(lbl)

            Dim ctl As Control
            ' Only ssl.type gets a check box, which is stored as "1" or "0"; every other item is
            ' free text.
            If Items(i, 0) = "ssl" And Items(i, 1) = "type" Then
                ctl = New CheckBox
            Else
                ctl = New TextBox
            End If
            ' Name is table_column, such as sql_bdb, and is unique because each pair appears once
            ' in Items.
            ctl.Name = Items(i, 0) & "_" & Items(i, 1)
            ctl.Location = New Point(340, 12 + i * 27)
            ctl.Size = New Size(190, 20)
            pnlItems.Controls.Add(ctl)
            ItemControls.Add(ctl)
        Next
    End Sub

    Private Sub frmServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitSet()
    End Sub

    ''' <summary>srv.xml の値（復号したもの）を表示します。ファイルが無い場合は空欄です。</summary>
    Public Sub InitSet()
        Try
            Dim ds As New DataSet
            ' When the file is missing the DataSet stays empty, every table lookup below returns
            ' Nothing, and all fields show blank or unchecked.
            If File.Exists(gPath & "dyn\srv.xml") Then ds.ReadXml(gPath & "dyn\srv.xml")

            For i As Integer = 0 To Items.GetUpperBound(0)
                Dim v As String = ""
                Dim dt As DataTable = ds.Tables(Items(i, 0))
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Columns.Contains(Items(i, 1)) Then
                    ' Only the first row of each table is read.
                    v = dt.Rows(0).Item(Items(i, 1)).ToString
                    ' A flag of "1" in column 3 marks values kept encrypted on disk; both ssl
                    ' entries are stored as plain text.
                    If Items(i, 3) = "1" Then v = cEnc.DecryptString(v, EncKey)
                End If
                If TypeOf ItemControls(i) Is CheckBox Then
                    ' Any value other than exactly "1" leaves the box unchecked.
                    CType(ItemControls(i), CheckBox).Checked = (v = "1")
                Else
                    ItemControls(i).Text = v
                End If
            Next
        Catch ex As Exception
            cLog.WriteLog("【エラー】【InitSet】" & ex.Message)
            MsgBox("サーバ設定の読み込みに失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

#Region "保存"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        AllSave()
    End Sub

    ''' <summary>srv.xml を書き込み（暗号化する項目は cEnc で暗号化）、dyn\orig\srv_check を削除します。</summary>
    Public Sub AllSave()
        Try
            ' Starts from an empty DataSet rather than the existing file, so the written srv.xml
            ' holds exactly the tables and columns listed in Items.
            Dim ds As New DataSet
            For i As Integer = 0 To Items.GetUpperBound(0)
                Dim dt As DataTable = ds.Tables(Items(i, 0))
                If dt Is Nothing Then dt = ds.Tables.Add(Items(i, 0))
                ' Columns are added in Items order, which is how ssl.type becomes column 0 of the
                ' ssl table; each table-column pair occurs once, so Add never meets a duplicate
                ' name.
                dt.Columns.Add(Items(i, 1), GetType(String))
                ' The first item of each table creates its single row, and later columns of that
                ' table extend the same row.
                If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow)

                Dim v As String
                If TypeOf ItemControls(i) Is CheckBox Then
                    v = If(CType(ItemControls(i), CheckBox).Checked, "1", "0")
                Else
                    v = ItemControls(i).Text
                End If
                If Items(i, 3) = "1" Then v = cEnc.EncryptString(v, EncKey)
                dt.Rows(0).Item(Items(i, 1)) = v
            Next
            ' The file is written only after every item is set, so a failure inside the loop
            ' leaves the previous srv.xml as it was.
            ds.WriteXml(gPath & "dyn\srv.xml")

            ' 保存し直したので、アップロードを止める目印を消す
            File.Delete(gPath & "dyn\orig\srv_check")
        Catch ex As Exception
            cLog.WriteLog("【エラー】【AllSave】" & ex.Message)
            MsgBox("サーバ設定の保存に失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

#Region "閉じる"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
