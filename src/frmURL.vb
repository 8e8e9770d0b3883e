''' <summary>
''' Shows four address values from dyn_srv.ini in the startup folder: the domain under srv, the
''' detail under pc and smf, and the top under smf, each read through cEnc.GetIniString with an
''' empty default. Read errors raise a message box, and the close button only closes the form.
''' </summary>
Public Class frmURL

#Region "メンバー変数"

    Private cEnc As New dream_tools.cTEA
    Private gPath As String = Application.StartupPath & "\"

#End Region

#Region "初期化"

    ''' <summary>起動時の変換で書かれた dyn_srv.ini のアドレスを表示します。</summary>
    Private Sub frmURL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtDomain.Text = cEnc.GetIniString(gPath & "dyn_srv.ini", "srv", "domain", "")
            txtPcDetail.Text = cEnc.GetIniString(gPath & "dyn_srv.ini", "pc", "detail", "")
            txtSmfDetail.Text = cEnc.GetIniString(gPath & "dyn_srv.ini", "smf", "detail", "")
            txtSmfTop.Text = cEnc.GetIniString(gPath & "dyn_srv.ini", "smf", "top", "")
        Catch ex As Exception
            MsgBox("URLの読み込みに失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

#Region "閉じる"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
