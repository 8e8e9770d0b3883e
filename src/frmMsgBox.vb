''' <summary>
''' Asks whether to build the environment by line and station or by region and district, each after
''' a Yes/No confirmation that defaults to No. It returns the choice through DialogResult: Yes for
''' line and station, No for region and district. Declining the confirmation leaves the dialog open.
''' </summary>
Public Class frmMsgBox

    Private Sub btnLine_Click(sender As Object, e As EventArgs) Handles btnLine.Click
        Dim msg As String

        msg = "沿線・駅で環境を構築します。" & vbCrLf & _
                                                "よろしいですか？"
        If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "設定確認") = MsgBoxResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If
    End Sub

    Private Sub btnArea_Click(sender As Object, e As EventArgs) Handles btnArea.Click
        Dim msg As String

        msg = "地域・地区で環境を構築します。" & vbCrLf & _
                                                "よろしいですか？"
        If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "設定確認") = MsgBoxResult.Yes Then
            ' No means 地域・地区.
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close()
        End If
    End Sub
End Class
