' スタブ: メーカーの zip ライブラリ（dreamZip.dream_zip）の代替。
' System.IO.Compression で展開します（進捗ウィンドウは出しません）。
Imports System.IO
Imports System.IO.Compression

Namespace Global.dreamZip

    Public Class dream_zip

        ''' <summary>
        ''' zip を展開します。既存のファイルは上書きします。
        ''' 位置・サイズの引数は進捗ウィンドウ用で、ここでは使いません。
        ''' </summary>
        Public Shared Function unzip(ByVal zipFile As String, ByVal destFolder As String, ByVal left As Integer, ByVal width As Integer, ByVal top As Integer, ByVal height As Integer) As Boolean
            Try
                Using archive As ZipArchive = System.IO.Compression.ZipFile.OpenRead(zipFile)
                    For Each entry As ZipArchiveEntry In archive.Entries
                        Dim target As String = Path.Combine(destFolder, entry.FullName.Replace("\"c, "/"c))
                        If entry.FullName.EndsWith("/") OrElse entry.FullName.EndsWith("\") Then
                            Directory.CreateDirectory(target)
                        Else
                            Directory.CreateDirectory(Path.GetDirectoryName(target))
                            entry.ExtractToFile(target, True)
                        End If
                    Next
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
