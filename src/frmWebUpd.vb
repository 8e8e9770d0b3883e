Imports System.Net
Imports System.Text

''' <summary>
''' Webデータベース更新
''' アップロードしたデータをサイトに取り込ませる更新ページを呼び出し、成功した場合だけ OK で閉じます。
''' </summary>
Public Class frmWebUpd

#Region "定数・変数"

    ' 更新ページ（サイトのルートからのパス）。成功時は本文の1行目に OK を返す
    Private Const UpdatePage As String = "/b/webdb_update.php"

    Private gPath As String = System.Windows.Forms.Application.StartupPath & "\"
    Private cLog As New clsLog("DynamicHP.log", False)
    Private cEnc As New dream_tools.cTEA

#End Region

#Region "イベント"

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' The button is disabled during the blocking call so it cannot be pressed again; the
        ' Finally restores it and the cursor on every path.
        Me.Cursor = Cursors.WaitCursor
        btnStart.Enabled = False
        Try
            ' The host comes from GetSiteName; a missing or unreadable srv.xml throws there and
            ' lands in the catch below.
            Dim url As String = "http://" & GetSiteName() & UpdatePage
            txtResult.Text = url & vbNewLine & "更新中です..."
            ' Forces a repaint before DownloadString blocks the UI thread.
            txtResult.Refresh()

            Dim ans As String
            Using wc As New WebClient()
                wc.Encoding = Encoding.UTF8
                ans = wc.DownloadString(url)
            End Using
            txtResult.Text = ans

            ' Leading whitespace and blank lines are ignored; only a reply that begins with OK
            ' counts as success and closes the form with DialogResult.OK.
            If ans.Trim().StartsWith("OK") Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MsgBox("Webデータベースの更新に失敗しました。" & vbNewLine & "表示された応答を確認してください。", MsgBoxStyle.Exclamation, "Webデータベース更新")
            End If

        Catch ex As Exception
            cLog.WriteLog("【エラー】【btnStart_Click】" & ex.Message)
            txtResult.Text = ex.Message
            MsgBox("Webデータベースの更新ページに接続できませんでした。" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Webデータベース更新")

        Finally
            btnStart.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "サーバ設定"

    ''' <summary>
    ''' サイトのホスト名（保存されたサーバ設定のドメイン、無い場合は FTP サーバ）
    ''' </summary>
    Private Function GetSiteName() As String
        Dim ssv As String = ""
        Dim srv As New DataSet
        Try
            srv.ReadXml(gPath & "dyn\srv.xml")
            ' The domain table's first row is used first; if that table is absent or its value
            ' decrypts to empty, the ftp table's sv is used, and a missing ftp table or row throws
            ' to the caller.
            If srv.Tables("domain") IsNot Nothing Then
                ssv = cEnc.DecryptString(srv.Tables("domain").Rows(0).Item("name").ToString, "<ENCRYPTION_KEY>")
            End If
            If ssv = "" Then
                ssv = cEnc.DecryptString(srv.Tables("ftp").Rows(0).Item("sv").ToString, "<ENCRYPTION_KEY>")
            End If
        Finally
            srv.Dispose()
        End Try
        Return ssv
    End Function

#End Region

End Class
