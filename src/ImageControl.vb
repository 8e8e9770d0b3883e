' Shows an image from a work folder under the startup folder and lets the user replace that file
' by clicking the picture. ImageName files are loaded by path through PictureBox.LoadAsync, while
' AnimeGif files are read from a FileStream held open in hStream, which must be closed before the
' file is overwritten. After a replacement, reDraw checks the new file and, if it cannot be drawn,
' copies the same-named file from the release folder back over it. ImageControlS only swaps both
' folders in its constructor.
Imports System.IO

Public Class ImageControl
    ''' <summary>
    ''' Made to end with a backslash in New, so it joins directly with the relative folder paths
    ''' below.
    ''' </summary>
    Private gPath As String = Application.StartupPath
    Const gHomeDir As String = "dyn"
    Const gWorkDir As String = "work"
    Const gPCDir As String = "p"
    Const gImgDir As String = "images"
    '画像フォルダ（作業用・失敗時の戻し元）。スマートフォン用は ImageControlS が差し替える
    Protected gImgPath As String = "dyn\work\p\images"
    Protected gImgPath_M As String = "dyn\release\p\images"
    Private _ImageName As String
    ''' <summary>
    ''' Setting a non-empty name loads the file only if it exists; otherwise the picture is left
    ''' unchanged.
    ''' </summary>
    Public Property ImageName() As String
        Get
            Return _ImageName
        End Get
        Set(ByVal value As String)
            _ImageName = value
            If _ImageName <> "" Then
                If File.Exists(gPath & gImgPath & "\" & _ImageName) Then
                    'アニメGIF指定されていた場合用のバグ対策（ImageLocation を設定して非同期読込。Mono では設定と LoadAsync() の二重読込になるため一括で行う）
                    picImage.LoadAsync(gPath & gImgPath & "\" & _ImageName)
                End If
            End If
        End Set
    End Property

    Private hStream As System.IO.FileStream = Nothing
    Private _AnimeGif As String
    ''' <summary>
    ''' Any previous stream is closed before a new one is opened, so only one file handle is held at
    ''' a time.
    ''' </summary>
    Public Property AnimeGif() As String
        Get
            Return _AnimeGif
        End Get
        Set(ByVal value As String)
            _AnimeGif = value
            If _AnimeGif <> "" Then
                If File.Exists(gPath & gImgPath & "\" & _AnimeGif) Then
                    If hStream IsNot Nothing Then
                        hStream.Close()
                        hStream.Dispose()
                        hStream = Nothing
                    End If
                    ' The stream stays open while the image is shown, because Image.FromStream
                    ' needs it for the image's lifetime. It is closed only before the file is
                    ' replaced, or in Clear (also run at Dispose) and StopAnime.
                    hStream = New FileStream(gPath & gImgPath & "\" & _AnimeGif, FileMode.Open)
                    picImage.Image = Image.FromStream(hStream)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed straight through to the OpenFileDialog used by picImage_Click.
    ''' </summary>
    Public Property Filter() As String
        Get
            Return OpenFileDialog.Filter
        End Get
        Set(ByVal value As String)
            OpenFileDialog.Filter = value
        End Set
    End Property

    Public Sub New()
        ' この呼び出しは、デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If gPath.Substring(gPath.Length - 1, 1) <> "\" Then
            ' E.g. C:\App becomes C:\App\, while C:\App\ is left as it is.
            gPath = gPath & "\"
        End If
    End Sub

    ''' <summary>
    ''' Releases the file handle held for AnimeGif, and the image read from it, so the file can be
    ''' replaced.
    ''' </summary>
    Public Sub Clear()
        If hStream IsNot Nothing Then
            hStream.Close()
            hStream.Dispose()
            hStream = Nothing
            ' Only runs in AnimeGif mode, since hStream is set only there; an ImageName picture is
            ' left as it is.
            picImage.Image.Dispose()
            picImage.Image = Nothing
        End If
    End Sub

    Private Sub picImage_Click(sender As Object, e As System.EventArgs) Handles picImage.Click
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' ImageName is checked first, so if both names are set, only the ImageName file is
                ' replaced.
                If _ImageName <> "" Then
                    File.Copy(OpenFileDialog.FileName, gPath & gImgPath & "\" & _ImageName, True)
                ElseIf _AnimeGif <> "" Then
                    ' The open stream holds the work file, so it and the image built on it are
                    ' released before File.Copy overwrites it.
                    If hStream IsNot Nothing Then
                        hStream.Close()
                        hStream.Dispose()
                        hStream = Nothing
                        picImage.Image.Dispose()
                        picImage.Image = Nothing
                    End If
                    File.Copy(OpenFileDialog.FileName, gPath & gImgPath & "\" & _AnimeGif, True)
                End If
            Catch
                ' コピーできなかった場合は、作業フォルダの元の画像をそのまま描画し直す
                MsgBox("選択された画像をコピーできませんでした。" & vbCrLf & "選択前の画像に戻ります。", MsgBoxStyle.Exclamation, "コピーエラー")
            End Try
            ' Runs even after a failed copy, so the unchanged work file is simply shown again.
            reDraw()
        End If
    End Sub

    Private Sub reDraw()
        If _ImageName <> "" Then
            If File.Exists(gPath & gImgPath & "\" & _ImageName) Then
                Try
                    ' LoadAsync は描画できない画像でも例外を出さないため、先に読み込んで確かめる
                    Image.FromStream(New MemoryStream(File.ReadAllBytes(gPath & gImgPath & "\" & _ImageName))).Dispose()
                    'アニメGIF指定されていた場合用のバグ対策（ImageLocation の設定と非同期読込）
                    picImage.LoadAsync(gPath & gImgPath & "\" & _ImageName)
                Catch
                    MsgBox("選択された画像が描画できませんでした。" & vbCrLf & "選択前の画像に戻ります。", MsgBoxStyle.Exclamation, "描画エラー")
                    ' On failure the same-named file from the release folder (gImgPath_M) is copied
                    ' back over the work copy and loaded.
                    File.Copy(gPath & gImgPath_M & "\" & _ImageName, gPath & gImgPath & "\" & _ImageName, True)
                    ' With no argument LoadAsync reloads from ImageLocation, which the earlier
                    ' LoadAsync(path) call set to this same work file.
                    picImage.LoadAsync()
                End Try
            End If
        ElseIf _AnimeGif <> "" Then
            If File.Exists(gPath & gImgPath & "\" & _AnimeGif) Then
                If hStream IsNot Nothing Then
                    hStream.Close()
                    hStream.Dispose()
                    hStream = Nothing
                    picImage.Image.Dispose()
                    picImage.Image = Nothing
                End If
                Try
                    hStream = New FileStream(gPath & gImgPath & "\" & _AnimeGif, FileMode.Open)
                    picImage.Image = Image.FromStream(hStream)
                Catch
                    MsgBox("選択された画像が描画できませんでした。" & vbCrLf & "選択前の画像に戻ります。", MsgBoxStyle.Exclamation, "描画エラー")
                    ' 画像と同じく、dyn\release の同名ファイルを作業用へ戻して読み直す
                    If hStream IsNot Nothing Then hStream.Close()
                    ' Cleared so that StartAnime's null check passes and it opens the restored
                    ' file.
                    hStream = Nothing
                    File.Copy(gPath & gImgPath_M & "\" & _AnimeGif, gPath & gImgPath & "\" & _AnimeGif, True)
                    StartAnime()
                End Try
            End If
        End If
    End Sub

#Region "audoハンドリングできなかった時用"
    ''' <summary>
    ''' Frees the stream and image until StartAnime is called; StartAnime opens a stream only when
    ''' none is held, so repeated calls don't open a second one.
    ''' </summary>
    Public Sub StopAnime()
        If _AnimeGif <> "" Then
            If hStream IsNot Nothing Then
                hStream.Close()
                hStream.Dispose()
                hStream = Nothing
                picImage.Image.Dispose()
                picImage.Image = Nothing
            End If
        End If
    End Sub

    Public Sub StartAnime()
        If _AnimeGif <> "" Then
            If hStream Is Nothing Then
                hStream = New FileStream(gPath & gImgPath & "\" & _AnimeGif, FileMode.Open)
                picImage.Image = Image.FromStream(hStream)
            End If
        End If
    End Sub
#End Region

End Class

''' <summary>
''' スマートフォン用の画像（dyn\work\s\images、戻し元は dyn\release\s\images）を扱う ImageControl
''' </summary>
Public Class ImageControlS
    Inherits ImageControl

    ''' <summary>
    ''' The base constructor only touches gPath, so swapping both folders here applies to every
    ''' later property set, click and redraw.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        gImgPath = "dyn\work\s\images"
        gImgPath_M = "dyn\release\s\images"
    End Sub
End Class
