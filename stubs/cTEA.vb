' スタブ: メーカーのツールライブラリ（dream_tools.cTEA）の代替。
' 入手できないため、呼び出されるメンバーだけを持つ小さな実装です。
' ファイル入出力は UTF-8、暗号化は TEA（64ビットブロック・128ビット鍵）＋Base64。
Imports System.IO
Imports System.Text

Namespace Global.dream_tools

    Public Class cTEA

        Private Shared ReadOnly Utf8 As New UTF8Encoding(False)
        Private Const Delta As UInteger = &H9E3779B9UI

#Region "ファイル入出力"

        ''' <summary>テキストファイルを読み込みます（無い場合は空文字）。</summary>
        Public Function FileRead(ByVal path As String, ByVal encrypted As Boolean) As String
            If Not File.Exists(path) Then Return ""
            Dim text As String = File.ReadAllText(path, Utf8)
            Return text
        End Function

        ''' <summary>テキストファイルを上書きで書き込みます。</summary>
        Public Sub FileWrite(ByVal path As String, ByVal text As String, ByVal encrypted As Boolean)
            File.WriteAllText(path, text, Utf8)
        End Sub

        ''' <summary>ini ファイルの値を読み込みます（無い場合は既定値）。値を囲む引用符は外します。</summary>
        Public Function GetIniString(ByVal path As String, ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
            If Not File.Exists(path) Then Return defaultValue
            Dim current As String = ""
            For Each raw As String In File.ReadAllLines(path, Utf8)
                Dim line As String = raw.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    current = line.Substring(1, line.Length - 2).Trim()
                ElseIf String.Equals(current, section, StringComparison.OrdinalIgnoreCase) AndAlso line.Contains("=") Then
                    Dim pos As Integer = line.IndexOf("="c)
                    If String.Equals(line.Substring(0, pos).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                        Dim value As String = line.Substring(pos + 1).Trim()
                        If value.Length >= 2 AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then value = value.Substring(1, value.Length - 2)
                        Return value
                    End If
                End If
            Next
            Return defaultValue
        End Function

#End Region

#Region "暗号化"

        ''' <summary>文字列を暗号化して Base64 で返します（空文字は空文字）。</summary>
        Public Function EncryptString(ByVal text As String, ByVal key As String) As String
            If text = "" Then Return ""
            Dim data As Byte() = Utf8.GetBytes(text)
            ' 先頭4バイトに長さを持たせ、8バイト境界まで埋める
            Dim buf(((data.Length + 4 + 7) \ 8) * 8 - 1) As Byte
            BitConverter.GetBytes(data.Length).CopyTo(buf, 0)
            data.CopyTo(buf, 4)
            Dim k As UInteger() = MakeKey(key)
            For i As Integer = 0 To buf.Length - 1 Step 8
                Block(buf, i, k, True)
            Next
            Return Convert.ToBase64String(buf)
        End Function

        ''' <summary>EncryptString で暗号化された文字列を復号します（空文字・不正な値は空文字）。</summary>
        Public Function DecryptString(ByVal text As String, ByVal key As String) As String
            If text = "" Then Return ""
            Try
                Dim buf As Byte() = Convert.FromBase64String(text)
                If buf.Length = 0 OrElse buf.Length Mod 8 <> 0 Then Return ""
                Dim k As UInteger() = MakeKey(key)
                For i As Integer = 0 To buf.Length - 1 Step 8
                    Block(buf, i, k, False)
                Next
                Dim len As Integer = BitConverter.ToInt32(buf, 0)
                If len < 0 OrElse len > buf.Length - 4 Then Return ""
                Return Utf8.GetString(buf, 4, len)
            Catch ex As FormatException
                Return ""
            End Try
        End Function

        ' 鍵文字列から128ビット鍵を作る（UTF-8 の先頭16バイト、不足は0）
        Private Shared Function MakeKey(ByVal key As String) As UInteger()
            Dim kb(15) As Byte
            Dim src As Byte() = Utf8.GetBytes(If(key, ""))
            Array.Copy(src, kb, Math.Min(16, src.Length))
            Return New UInteger() {BitConverter.ToUInt32(kb, 0), BitConverter.ToUInt32(kb, 4), BitConverter.ToUInt32(kb, 8), BitConverter.ToUInt32(kb, 12)}
        End Function

        ' TEA 1ブロック（32サイクル）
        Private Shared Sub Block(ByVal buf As Byte(), ByVal offset As Integer, ByVal k As UInteger(), ByVal encrypt As Boolean)
            Dim v0 As UInteger = BitConverter.ToUInt32(buf, offset)
            Dim v1 As UInteger = BitConverter.ToUInt32(buf, offset + 4)
            Dim sum As UInteger = If(encrypt, 0UI, CUInt((CULng(Delta) * 32UL) And &HFFFFFFFFUL))
            For i As Integer = 1 To 32
                If encrypt Then
                    sum = Add(sum, Delta)
                    v0 = Add(v0, Mix(v1, sum, k(0), k(1)))
                    v1 = Add(v1, Mix(v0, sum, k(2), k(3)))
                Else
                    v1 = Subtract(v1, Mix(v0, sum, k(2), k(3)))
                    v0 = Subtract(v0, Mix(v1, sum, k(0), k(1)))
                    sum = Subtract(sum, Delta)
                End If
            Next
            BitConverter.GetBytes(v0).CopyTo(buf, offset)
            BitConverter.GetBytes(v1).CopyTo(buf, offset + 4)
        End Sub

        Private Shared Function Mix(ByVal v As UInteger, ByVal sum As UInteger, ByVal ka As UInteger, ByVal kb As UInteger) As UInteger
            Return Add(CUInt((CULng(v) << 4) And &HFFFFFFFFUL), ka) Xor Add(v, sum) Xor Add(v >> 5, kb)
        End Function

        Private Shared Function Add(ByVal a As UInteger, ByVal b As UInteger) As UInteger
            Return CUInt((CULng(a) + CULng(b)) And &HFFFFFFFFUL)
        End Function

        Private Shared Function Subtract(ByVal a As UInteger, ByVal b As UInteger) As UInteger
            Return CUInt((CULng(a) + &H100000000UL - CULng(b)) And &HFFFFFFFFUL)
        End Function

#End Region

    End Class

End Namespace
