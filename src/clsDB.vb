Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' データベースアクセスクラス
''' ホストの Access データベース（B_System\B_Data.mdb）を OleDb で読み書きします。
''' </summary>
Public Class clsDB

#Region "定数"

    ''' <summary>
    ''' Joined to Application.StartupPath in OpenDB, so the database file is looked up under the
    ''' executable's folder.
    ''' </summary>
    Private Const DBFile As String = "B_System\B_Data.mdb"

#End Region

#Region "接続"

    ''' <summary>
    ''' データベース接続
    ''' </summary>
    ''' <param name="exclusive">True の場合は排他モードで開く</param>
    ''' <returns>開いた接続</returns>
    Public Shared Function OpenDB(ByVal exclusive As Boolean) As OleDbConnection
        ' Exclusive mode adds Mode=Share Exclusive, so while this connection is open no other
        ' connection can open the file.
        Dim con As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & DBFile & If(exclusive, ";Mode=Share Exclusive", ""))
        ' Open throws if the file is missing or locked; the caller owns the returned connection
        ' and releases it through CloseDB.
        con.Open()
        Return con
    End Function

    ''' <summary>
    ''' データベース切断（Nothing・切断済みでも可）
    ''' </summary>
    Public Shared Sub CloseDB(ByVal con As OleDbConnection)
        If con IsNot Nothing AndAlso con.State <> ConnectionState.Closed Then con.Close()
    End Sub

#End Region

#Region "データ取得・更新"

    ''' <summary>
    ''' SQL の結果を DataTable で取得（該当なしは空の DataTable）
    ''' </summary>
    Public Shared Function GetDataFromSql(ByVal con As OleDbConnection, ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cmd As New OleDbCommand(sql, con), da As New OleDbDataAdapter(cmd)
            ' Fill opens a closed connection and closes it again; an invalid statement throws to
            ' the caller instead of returning False as UpdateData does.
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' 更新系 SQL の実行
    ''' </summary>
    ''' <param name="params">? に順に結び付けるパラメータ（無い場合は Nothing）</param>
    ''' <param name="showMessage">True の場合は失敗時にメッセージを表示</param>
    ''' <returns>成功時 True</returns>
    Public Shared Function UpdateData(ByVal con As OleDbConnection, ByVal sql As String, ByVal params As OleDbParameter(), ByVal showMessage As Boolean) As Boolean
        Try
            Using cmd As New OleDbCommand(sql, con)
                ' OleDb binds by position, not by name: the first parameter fills the first ? in
                ' the SQL, the second fills the next, and so on.
                If params IsNot Nothing Then cmd.Parameters.AddRange(params)
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' Every failure becomes False; with showMessage False the return value is the only
            ' sign of it.
            If showMessage Then MsgBox("データベースの更新に失敗しました。" & vbCrLf & ex.Message, vbOKOnly + vbCritical, "更新エラー")
            Return False
        End Try
    End Function

#End Region

End Class
