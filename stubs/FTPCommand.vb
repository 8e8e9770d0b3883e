' スタブ: メーカーの FTP ライブラリ（FTPCommand）の代替。
' 入手できないため、frmMain.SearchAndFtp.vb が呼ぶメンバーだけを System.Net.FtpWebRequest で実装しています。
' 追加したファイルを「リモートフォルダ＋ローカルルートからの相対パス」へ送り、必要なフォルダは作成します。
' ミラーリング時は、サーバ上に同じサイズのファイルがあれば送りません（サイズはフォルダの一覧から読みます）。
Imports System.IO
Imports System.Net

Namespace Global.AllaDex.Soft.Development.dream_tools.Dream.FTP

    Public Class FTPCommand

#Region "変数定義"

        Private Shared _Server As String = ""
        Private Shared _User As String = ""
        Private Shared _Password As String = ""
        Private Shared _RemoteDir As String = ""
        Private Shared _LocalRoot As String = ""
        Private Shared _Mirror As Boolean = True
        Private Shared _Timeout As Integer = 0
        Private Shared ReadOnly _Files As New List(Of String)

#End Region

#Region "設定"

        ''' <summary>
        ''' 接続先と転送方法の設定
        ''' </summary>
        ''' <param name="server">サーバ（host または host:port）</param>
        ''' <param name="remoteDir">送信先フォルダ</param>
        ''' <param name="localRoot">相対パスの基準になるローカルフォルダ</param>
        ''' <param name="mirror">True: 同じサイズのファイルは送らない</param>
        ''' <param name="timeout">タイムアウト（ミリ秒、0 以下は既定値）</param>
        Public Shared Sub FTPSetting(ByVal server As String, ByVal user As String, ByVal password As String, ByVal remoteDir As String,
                                     ByVal localRoot As String, ByVal mirror As Boolean, ByVal timeout As Integer)
            _Server = server
            _User = user
            _Password = password
            _RemoteDir = remoteDir
            _LocalRoot = Normalize(localRoot)
            _Mirror = mirror
            _Timeout = timeout
        End Sub

        ''' <summary>
        ''' 送信するファイル、またはフォルダ（配下のファイルすべて）を追加（無いパスは何も追加しない）
        ''' </summary>
        Public Shared Sub AddLocalFilePath(ByVal path As String)
            If Directory.Exists(path) Then
                _Files.AddRange(Directory.GetFiles(path, "*", SearchOption.AllDirectories))
            ElseIf File.Exists(path) Then
                _Files.Add(path)
            End If
        End Sub

        ''' <summary>
        ''' 追加したパスを空にする
        ''' </summary>
        Public Shared Sub Clear()
            _Files.Clear()
        End Sub

#End Region

#Region "転送"

        ''' <summary>
        ''' 追加したファイルをすべて送信
        ''' </summary>
        ''' <returns>すべて送れた場合 True、1つでも失敗した場合 False</returns>
        Public Shared Function Upload() As Boolean
            Dim made As New List(Of String)
            Dim listed As New Dictionary(Of String, Dictionary(Of String, Long))
            Try
                For Each localFile As String In _Files
                    Dim rel As String = Normalize(localFile)
                    If rel.StartsWith(_LocalRoot & "/") Then
                        rel = rel.Substring(_LocalRoot.Length + 1)
                    Else
                        rel = System.IO.Path.GetFileName(rel)
                    End If
                    Dim remote As String = "/" & Normalize(_RemoteDir & "/" & rel).Trim("/"c)

                    ' 送信先のフォルダを上から順に作成（既にある場合のエラーは無視）
                    Dim dirs As String() = remote.Substring(1).Split("/"c)
                    Dim d As String = ""
                    For i As Integer = 0 To dirs.Length - 2
                        d = d & "/" & dirs(i)
                        If Not made.Contains(d) Then
                            Try
                                Request(d, WebRequestMethods.Ftp.MakeDirectory).GetResponse().Close()
                            Catch ex As WebException
                            End Try
                            made.Add(d)
                        End If
                    Next

                    If _Mirror Then
                        If Not listed.ContainsKey(d) Then listed(d) = RemoteSizes(d & "/")
                        Dim size As Long
                        If listed(d).TryGetValue(dirs(dirs.Length - 1), size) AndAlso size = New FileInfo(localFile).Length Then Continue For
                    End If

                    Dim req As FtpWebRequest = Request(remote, WebRequestMethods.Ftp.UploadFile)
                    Dim data As Byte() = File.ReadAllBytes(localFile)
                    req.ContentLength = data.Length
                    Using s As Stream = req.GetRequestStream()
                        s.Write(data, 0, data.Length)
                    End Using
                    req.GetResponse().Close()
                Next
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ' サーバ上のフォルダにあるファイルの名前とサイズ（LIST の UNIX 形式を読む。フォルダが無い場合は空）
        Private Shared Function RemoteSizes(ByVal dir As String) As Dictionary(Of String, Long)
            Dim sizes As New Dictionary(Of String, Long)
            Try
                Using res As WebResponse = Request(dir, WebRequestMethods.Ftp.ListDirectoryDetails).GetResponse(), r As New StreamReader(res.GetResponseStream())
                    Do While r.Peek() >= 0
                        Dim f As String() = r.ReadLine().Split(New Char() {" "c}, 9, StringSplitOptions.RemoveEmptyEntries)
                        If f.Length = 9 AndAlso f(0).StartsWith("-") Then sizes(f(8)) = CLng(f(4))
                    Loop
                End Using
            Catch ex As WebException
            End Try
            Return sizes
        End Function

        Private Shared Function Request(ByVal remote As String, ByVal method As String) As FtpWebRequest
            Dim req As FtpWebRequest = CType(WebRequest.Create("ftp://" & _Server & remote), FtpWebRequest)
            req.Method = method
            req.Credentials = New NetworkCredential(_User, _Password)
            req.UseBinary = True
            req.UsePassive = True
            req.KeepAlive = False
            If _Timeout > 0 Then
                req.Timeout = _Timeout
                req.ReadWriteTimeout = _Timeout
            End If
            Return req
        End Function

        ' 区切りを / にそろえ、重複と末尾の / を除く
        Private Shared Function Normalize(ByVal p As String) As String
            p = p.Replace("\"c, "/"c)
            Do While p.Contains("//")
                p = p.Replace("//", "/")
            Loop
            Return p.TrimEnd("/"c)
        End Function

#End Region

    End Class

End Namespace
