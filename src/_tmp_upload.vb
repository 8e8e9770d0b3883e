' 仮置き（frmWebUpd / FTPCommand が書かれたら削除）
Public Class frmWebUpd
    Inherits Form
End Class
Namespace Global.AllaDex.Soft.Development.dream_tools.Dream.FTP
    Public Class FTPCommand
        Public Shared Sub FTPSetting(a As String, b As String, c As String, d As String, e As String, f As Boolean, g As Integer)
        End Sub
        Public Shared Sub AddLocalFilePath(a As String)
        End Sub
        Public Shared Function Upload() As Boolean
            Return False
        End Function
        Public Shared Sub Clear()
        End Sub
    End Class
End Namespace
