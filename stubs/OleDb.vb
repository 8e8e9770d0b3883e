' スタブ: Access エンジン（OleDb/Jet）の代替。Windows 以外でだけビルドに入ります。
' clsDB が呼ぶメンバーだけを持ち、SQL を Mono.Data.Sqlite で SQLite 上に実行します。
' 与えられた SQL の Access 方言のうち、日付リテラル #yyyy/MM/dd HH:mm:ss# と CStr() だけを書き換えます。
' データベースファイルが無いときは、埋め込みの schema.sql から作成します。
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly _File As String

        ''' <summary>
        ''' Only the Data Source value is read; Provider and every other key are ignored, whereas
        ''' the library's OleDbConnection hands the string to the named OLE DB provider.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim m As Match = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            _File = m.Groups(1).Value.Trim().Replace("\"c, Path.DirectorySeparatorChar)
            Inner = New SqliteConnection("Data Source=" & _File)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            ' A missing database file is created and filled from the embedded schema.sql, whereas
            ' the Jet provider fails to open a file that does not exist.
            Dim isNew As Boolean = Not File.Exists(_File)
            If isNew Then Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(_File)))
            Inner.Open()
            If isNew Then
                Using s As Stream = GetType(OleDbConnection).Assembly.GetManifestResourceStream("schema.sql"), r As New StreamReader(s)
                    Using cmd As New SqliteCommand(r.ReadToEnd(), Inner)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly _Inner As SqliteCommand
        Public ReadOnly Parameters As New List(Of OleDbParameter)

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            _Inner = New SqliteCommand(Translate(sql), connection.Inner)
        End Sub

        ' Access 方言の書き換え（日付リテラルと CStr）
        Private Shared Function Translate(ByVal sql As String) As String
            sql = Regex.Replace(sql, "#(\d{4})/(\d{1,2})/(\d{1,2})(?: (\d{1,2}):(\d{2}):(\d{2}))?#",
                Function(m) String.Format("'{0}-{1:00}-{2:00} {3:00}:{4}:{5}'", m.Groups(1).Value, CInt(m.Groups(2).Value), CInt(m.Groups(3).Value),
                    If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0), If(m.Groups(5).Success, m.Groups(5).Value, "00"), If(m.Groups(6).Success, m.Groups(6).Value, "00")))
            Return Regex.Replace(sql, "\bCStr\(([^()]*)\)", "CAST($1 AS TEXT)", RegexOptions.IgnoreCase)
        End Function

        ' OleDb と同じく ? を位置で結び付ける
        Friend Function Prepared() As SqliteCommand
            _Inner.Parameters.Clear()
            For Each p As OleDbParameter In Parameters
                _Inner.Parameters.Add(New SqliteParameter() With {.Value = If(p.Value, DBNull.Value)})
            Next
            Return _Inner
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _Inner.Dispose()
        End Sub

    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly _Command As OleDbCommand

        Public Sub New(ByVal command As OleDbCommand)
            _Command = command
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Using da As New SqliteDataAdapter(_Command.Prepared())
                Return da.Fill(table)
            End Using
        End Function

        ''' <summary>
        ''' Dispose does nothing here, while the library's adapter releases itself as a Component.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
