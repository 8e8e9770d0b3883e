''' <summary>
''' Shrinks a linked text box and group box by ExtHeight pixels on each click of extUp, mirroring
''' ExtensionDownControl, with the same hover color change.
''' </summary>
Public Class ExtensionUpControl
    Private _TargetText As TextBox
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
    ''' Pixels removed per click; zero makes clicks do nothing.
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

    Private Sub extUp_MouseEnter(sender As Object, e As System.EventArgs) Handles extUp.MouseEnter
        extUp.ForeColor = Color.FromName("InactiveCaption")
    End Sub

    Private Sub extUp_MouseLeave(sender As Object, e As System.EventArgs) Handles extUp.MouseLeave
        extUp.ForeColor = Color.FromName("HotTrack")
    End Sub

    ''' <summary>
    ''' Null targets are skipped; e.g. a group box of height 120 with ExtHeight 20 becomes 100,
    ''' reversing one click of ExtensionDownControl that uses the same step.
    ''' </summary>
    Private Sub extUp_Click(sender As Object, e As System.EventArgs) Handles extUp.Click
        If _TargetText IsNot Nothing Then
            _TargetText.Height = _TargetText.Height - _ExtHeight
        End If
        If _TargetGroup IsNot Nothing Then
            _TargetGroup.Height = _TargetGroup.Height - _ExtHeight
        End If
    End Sub
End Class
