' Rebuilds an export folder under gPath by deleting any earlier one and copying folders from the
' dyn folder into an htdocs tree and a secure tree, then logs and returns False on failure.
' Lenient helpers turn text into a Boolean, an Integer or fixed-format date text, and fall back to
' False, zero or empty text instead of throwing. A small writer appends UTF-8 text to a file until
' it is disposed.
Option Strict On
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports dreamZip

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appended directly to gPath, so gPath must end with a path separator for the export to land
    ''' inside it.
    ''' </summary>
    Private Const gExpDir As String = "dyn_export"
    'ローカル環境へのエクスポート
    Public Function LocalExport() As Boolean
        Try
            '前の作成物は削除
            If Directory.Exists(gPath & gExpDir) Then
                ' Deleting recursively and then recreating the folder ensures that no file from a
                ' previous run survives in the new tree.
                Directory.Delete(gPath & gExpDir, True)
                Directory.CreateDirectory(gPath & gExpDir)
            Else
                Directory.CreateDirectory(gPath & gExpDir)
            End If
            If Not Directory.Exists(gPath & gExpDir & "\secure") Then
                Directory.CreateDirectory(gPath & gExpDir & "\secure")
            End If
            '管理ツールコピー
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\admin_page", gPath & gExpDir & "\secure\admin_page", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            'dyn\release
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release", gPath & gExpDir & "\htdocs\b", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            'dyn\secure
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\secure", gPath & gExpDir & "\secure\b", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            'dyn\data
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\data", gPath & gExpDir & "\secure\b\import", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            'dyn\src\p
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\src\p", gPath & gExpDir & "\htdocs\b\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            'dyn\src\s
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\src\s", gPath & gExpDir & "\htdocs\b\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

            ' Nested targets such as secure\b\import and htdocs\b\p are filled after the earlier
            ' copies have created their parent folders.
            Return True
        Catch ex As Exception
            ' Folders copied before the failure stay on disk.
            cLog.WriteLog("【エラー】【LocalExport】" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Blank text and text that CBool rejects both give False; CBool also accepts numbers, so "0"
    ''' gives False and "2" gives True.
    ''' </summary>
    Private Function StringToBool(ByVal arg As String) As Boolean
        If Trim(arg) <> "" Then
            Try
                Return CBool(arg)
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Blank, non-numeric or out-of-range text gives 0; CInt rounds a .5 fraction to the even
    ''' neighbour, so "2.5" gives 2 and "3.5" gives 4.
    ''' </summary>
    Private Function StringToInt(ByVal arg As String) As Integer
        If Trim(arg) <> "" Then
            Try
                Return CInt(arg)
            Catch ex As Exception
                Return 0
            End Try
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Text that CDate can parse under the current culture is rewritten with a 24-hour clock and
    ''' zero-padded fields; blank or unparsable text gives an empty string.
    ''' </summary>
    Private Function DateFormat(ByVal arg As String) As String
        Dim ret As String = ""
        If Trim(arg) <> "" Then
            Try
                ret = Format(CDate(arg), "yyyy-MM-dd HH:mm:ss")
            Catch ex As Exception
                ret = ""
            End Try
        Else
            ret = ""
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Double quotes become &amp;quot; so the result can sit inside a quoted value; that step can
    ''' run last because &amp;quot; contains no backslash, underscore or percent sign.
    ''' </summary>
    Private Function DoubleQuotePlus(ByVal arg As String) As String
        Dim tmp As String = ""
        ' The backslash is replaced first so the backslashes added for _ and % are kept. For
        ' example, a_b\c becomes a\_b&yen;c.
        Try
            tmp = Replace(arg, "\", "&yen;")
            tmp = Replace(tmp, "_", "\_")
            tmp = Replace(tmp, "%", "\%")
            tmp = Replace(tmp, """", "&quot;")
        Catch ex As Exception
            Return arg
        End Try
        Return tmp
    End Function
    'すべてのディレクトリおよびファイルの書き込み禁止を解く
    Public Sub RemoveReadonlyAttribute(ByVal dirInfo As DirectoryInfo)
        ' Read-only items are reset to Normal, which also clears any other attribute such as
        ' Hidden; items that are not read-only keep their attributes.
        If (dirInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            dirInfo.Attributes = FileAttributes.Normal
        End If
        Dim fileInfo As FileInfo
        For Each fileInfo In dirInfo.GetFiles()
            If (fileInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                fileInfo.Attributes = FileAttributes.Normal
            End If
        Next
        Dim childDirInfo As DirectoryInfo
        For Each childDirInfo In dirInfo.GetDirectories()
            RemoveReadonlyAttribute(childDirInfo)
        Next
    End Sub
End Class

Public Class CsvWrite
    Implements IDisposable
    Dim sw As StreamWriter
    Dim enc As System.Text.UTF8Encoding
    Public Sub New(ByVal filename As String, Optional bom As Boolean = False)
        enc = New System.Text.UTF8Encoding(bom)
        ' Append mode adds to an existing file instead of replacing it; with bom True, the byte
        ' order mark is written only when the file starts empty.
        sw = New StreamWriter(filename, True, enc)
    End Sub
    ''' <summary>
    ''' Write errors return False instead of throwing; the text is buffered until Dispose closes the
    ''' writer.
    ''' </summary>
    Public Function write(ByVal arg As String) As Boolean
        Try
            sw.Write(arg)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If sw IsNot Nothing Then
                sw.Close()
                sw.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
