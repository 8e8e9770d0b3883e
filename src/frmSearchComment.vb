''' <summary>
''' Edits the name and comment of a search condition. The caller sets SetName and SetComment before
''' showing the form, and the Load handler copies them into the text boxes. Accept warns about a
''' name that is blank after trimming and keeps the dialog open; otherwise it stores the untrimmed
''' texts back into the properties and closes with DialogResult OK. Enter in the name box moves
''' focus to the next control, or to the previous one with Shift, instead of being typed. SelectID
''' starts at -1 and is only stored and returned here.
''' </summary>
Public Class frmSearchComment

    Private _SelectID As Integer = -1
    Public Property SelectID() As Integer
        Get
            Return _SelectID
        End Get
        Set(ByVal value As Integer)
            _SelectID = value
        End Set
    End Property

    Private _SetName As String = ""
    Public Property SetName() As String
        Get
            Return _SetName
        End Get
        Set(ByVal value As String)
            _SetName = value
        End Set
    End Property

    Private _SetComment As String = ""
    Public Property SetComment() As String
        Get
            Return _SetComment
        End Get
        Set(ByVal value As String)
            _SetComment = value
        End Set
    End Property

    Private Sub frmSearchComment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSetName.Text = _SetName
        txtSetComment.Text = _SetComment
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Dim msg As String
        Dim title As String

        If txtSetName.Text.Trim = "" Then
            msg = "検索条件名が空欄です。"
            title = "入力確認"
            MsgBox(msg, MsgBoxStyle.Exclamation, title)
            Exit Sub
        End If
        _SetName = txtSetName.Text
        _SetComment = txtSetComment.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSetName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSetName.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim bForward As Boolean = If(e.Modifiers = Keys.Shift, False, True)

                Me.SelectNextControl(Me.ActiveControl, bForward, True, True, True)
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
