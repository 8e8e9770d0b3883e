' 仮置き（frmServer / frmSettings / frmURL が書かれたら削除）
Public Class frmServer
    Inherits Form
    Public cLog As clsLog
    Public Sub InitSet()
    End Sub
    Public Sub AllSave()
    End Sub
End Class
Public Class frmSettings
    Inherits Form
    Public cLog As clsLog
    Public Sub InitSet()
    End Sub
    Public Sub AllSave()
    End Sub
End Class
Public Class frmURL
    Inherits Form
End Class
