' Lets the user pick a color with a ColorDialog opened by clicking picColor, or type it as six hex
' digits in txtColor, and keeps the two in step. Each click loads the dialog's custom colors from
' dyn\color.txt under the startup folder and saves them back after OK, so they persist between
' sessions. Typed text is limited to hex digits, applied to picColor as it changes, and padded
' with zeros when focus leaves.
Imports System.Text
Imports System.IO

Public Class ColorControl
    Private gPath As String = Application.StartupPath
    Const gHomeDir As String = "dyn"

    Private _ColorDialog As ColorDialog
    Public Property ColorDialog() As ColorDialog
        Get
            Return _ColorDialog
        End Get
        Set(value As ColorDialog)
            _ColorDialog = value
        End Set
    End Property

    Private Sub picColor_Click(sender As Object, e As System.EventArgs) Handles picColor.Click
        Dim arr(19) As Int32
        Dim buf As String = ""
        Dim line As String()
        Dim iCnt As Int32, iColor As Int32
        Dim val As String, cData As String
        Dim rVal As String, gVal As String, bVal As String
        If _ColorDialog Is Nothing Then
            _ColorDialog = New ColorDialog()
        End If
        _ColorDialog.Color = picColor.BackColor
        ' An empty string means the file is missing or could not be read, so the dialog keeps its
        ' own custom colors.
        buf = FileRead(gPath & "\" & gHomeDir & "\color.txt")
        If buf <> "" Then
            line = Split(buf, ",")
            ' Each comma-separated decimal value fills the next slot, so a saved list of n values
            ' fills slots 0 to n-1 and leaves the rest zero.
            arr = New Int32(19) {}
            iCnt = 0
            For Each val In line
                arr(iCnt) = CType(val, System.Int32)
                iCnt += 1
            Next
            _ColorDialog.CustomColors = arr
        End If
        ' Cleared so the string saved below holds only the dialog's current custom colors, not the
        ' text read from the file.
        buf = ""
        If _ColorDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            picColor.BackColor = _ColorDialog.Color

            rVal = _ColorDialog.Color.R.ToString("X2")
            gVal = _ColorDialog.Color.G.ToString("X2")
            bVal = _ColorDialog.Color.B.ToString("X2")
            ' Two uppercase hex digits per channel, e.g. R=255, G=128, B=0 gives FF8000; assigning
            ' it to txtColor also runs txtColor_TextChanged.
            cData = rVal + gVal + bVal
            txtColor.Text = cData

            arr = Nothing
            arr = _ColorDialog.CustomColors
            For Each iColor In arr
                If buf <> "" Then
                    buf = buf & "," & iColor.ToString()
                Else
                    buf = iColor.ToString()
                End If
            Next
            FileWrite(gPath & "\" & gHomeDir & "\color.txt", buf)
        End If
    End Sub

    ''' <summary>
    ''' Only 0-9, a-f, A-F and Backspace reach the box; any other key press is swallowed by setting
    ''' Handled.
    ''' </summary>
    Private Sub txtColor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtColor.KeyPress
        If (e.KeyChar >= "0"c And e.KeyChar <= "9"c) Or
            (e.KeyChar >= "a"c And e.KeyChar <= "f"c) Or
            (e.KeyChar >= "A"c And e.KeyChar <= "F"c) Or
            e.KeyChar = vbBack Then

        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Short input is padded on the right with zeros, e.g. F8 becomes F80000; six or more
    ''' characters are left as they are.
    ''' </summary>
    Private Sub txtColor_LostFocus(sender As Object, e As System.EventArgs) Handles txtColor.LostFocus
        Dim val As String = ""
        If txtColor.Text.Length < 6 Then
            val = txtColor.Text & "000000"
            txtColor.Text = val.Substring(0, 6)
        End If
    End Sub

    ''' <summary>
    ''' Text that FromHtml cannot parse is ignored, so picColor keeps its last valid color.
    ''' </summary>
    Private Sub txtColor_TextChanged(sender As Object, e As System.EventArgs) Handles txtColor.TextChanged
        Dim c As Color
        If txtColor.Text.Length >= 6 Then
            Try
                c = ColorTranslator.FromHtml("#" & txtColor.Text)
                picColor.BackColor = c
            Catch ex As Exception
                'パラメータが有効出ない時と思われる
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the whole file as UTF-8 text, or an empty string if it is missing or cannot be read.
    ''' </summary>
    Private Function FileRead(filename As String) As String
        Dim val As String = ""

        Try
            If IO.File.Exists(filename) Then
                Using srReader As IO.StreamReader = New IO.StreamReader(filename, Encoding.GetEncoding("UTF-8"))
                    Try
                        val = srReader.ReadToEnd()
                    Catch ex As Exception
                        val = ""
                    End Try
                End Using
            End If
        Catch ex As Exception
            val = ""
        End Try

        Return val
    End Function

    ''' <summary>
    ''' Overwrites the file with wText as UTF-8 and returns False if opening or writing fails.
    ''' </summary>
    Private Function FileWrite(filename As String, wText As String) As Boolean
        Dim ret As Boolean = True

        Try
            Using swWriter As IO.StreamWriter = New IO.StreamWriter(filename, False, Encoding.GetEncoding("UTF-8"))
                Try
                    swWriter.Write(wText)
                Catch ex As Exception
                    ret = False
                End Try
            End Using
        Catch ex As Exception
            ret = False
        End Try
        Return ret
    End Function

End Class
