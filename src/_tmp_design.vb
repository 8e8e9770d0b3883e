Public Class ImageControlS
    Inherits ImageControl
End Class
Public Class dgvDropDownSingleCells
    Public dgvItem As Object
    Public SyncHead As Object
    Public Loading As Boolean
End Class
