''' <summary>
''' Grows a linked text box and group box by ExtHeight pixels each time extDown is clicked, and
''' switches extDown's text color between two system colors as the mouse enters and leaves.
''' </summary>
Public Class ExtensionDownControl

    Private _TargetText As TextBox = Nothing
    Public Property TargetText() As TextBox
        Get
            Return _TargetText
        End Get
        Set(value As TextBox)
            _TargetText = value
        End Set
    End Property

    Private _TargetGroup As GroupBox = Nothing
    Public Property TargetGroup() As GroupBox
        Get
            Return _TargetGroup
        End Get
        Set(value As GroupBox)
            _TargetGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Step in pixels added per click; ExtensionUpControl subtracts its own step, so equal values
    ''' undo each other.
    ''' </summary>
    Private _ExtHeight As Int32
    Public Property ExtHeight() As Int32
        Get
            Return _ExtHeight
        End Get
        Set(value As Int32)
            _ExtHeight = value
        End Set
    End Property

    Private Sub extDown_MouseEnter(sender As Object, e As System.EventArgs) Handles extDown.MouseEnter
        extDown.ForeColor = Color.FromName("InactiveCaption")
    End Sub

    Private Sub extDown_MouseLeave(sender As Object, e As System.EventArgs) Handles extDown.MouseLeave
        extDown.ForeColor = Color.FromName("HotTrack")
    End Sub

    ''' <summary>
    ''' Each target is optional and changed on its own, e.g. a height of 100 with ExtHeight 20
    ''' becomes 120.
    ''' </summary>
    Private Sub extDown_Click(sender As Object, e As System.EventArgs) Handles extDown.Click
        If _TargetText IsNot Nothing Then
            _TargetText.Height = _TargetText.Height + _ExtHeight
        End If
        If _TargetGroup IsNot Nothing Then
            _TargetGroup.Height = _TargetGroup.Height + _ExtHeight
        End If
    End Sub
End Class
