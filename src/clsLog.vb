Imports System.IO
Imports System.Text

''' <summary>
''' ログ出力クラス
''' インストールフォルダのログファイルに日時付きの行を追記します。
''' </summary>
Public Class clsLog

#Region "変数定義"

    Private _FilePath As String = ""

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="fileName">ログファイル名（インストールフォルダからの相対）</param>
    ''' <param name="clear">True の場合は既存のログを消去して開始</param>
    Public Sub New(ByVal fileName As String, ByVal clear As Boolean)
        ' A rooted fileName makes Path.Combine ignore StartupPath and use fileName as given.
        _FilePath = Path.Combine(Application.StartupPath, fileName)
        ' Clearing happens only here; every later WriteLog appends.
        If clear AndAlso File.Exists(_FilePath) Then File.Delete(_FilePath)
    End Sub

#End Region

#Region "ログ出力"

    ''' <summary>
    ''' ログ出力（日時を付けて1行追記）
    ''' </summary>
    ''' <param name="msg">メッセージ</param>
    Public Sub WriteLog(ByVal msg As String)
        Try
            ' Each call opens, appends and closes the file; UTF8Encoding(False) writes no byte
            ' order mark, and a tab separates timestamp and message.
            File.AppendAllText(_FilePath, Format(Now, "yyyy/MM/dd HH:mm:ss") & vbTab & msg & vbCrLf, New UTF8Encoding(False))
        Catch ex As Exception
            ' ログ出力の失敗で処理は止めない
        End Try
    End Sub

#End Region

End Class
