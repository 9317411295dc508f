' String helpers that measure and cut text by Shift_JIS byte counts, where half-width characters
' take one byte and full-width characters take two. Padding and left-cutting both rely on the same
' byte count. This keeps fixed-width fields aligned for mixed Japanese text.
Imports System.Text

Module StringExtenstions

    ''' <summary>文字列が空文字か判定します .</summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function IsEmpty(str As String) As Boolean
        ' str must not be Nothing, because Equals is called on the instance.
        Return str.Equals(String.Empty)
    End Function

    ''' <summary>
    ''' 半角に変換します
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToNarrow(str As String) As String
        ' StrConv with Narrow turns full-width characters into their half-width forms.
        Return StrConv(str, VbStrConv.Narrow)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function PadRightWithSpace(str As String, len As Integer) As String
        Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")
        ' A string already longer than len bytes comes back unchanged, not truncated.
        If len < enc.GetByteCount(str) Then Return str
        ' For "あB" (3 bytes) with len 5, two spaces are added.
        Return str & New String(" "c, len - Encoding.GetEncoding("Shift_JIS").GetByteCount(str))
    End Function

    '文字列のバイト数を返す
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetByteCount(str As String) As Integer
        Return Encoding.GetEncoding("Shift_JIS").GetByteCount(str)
    End Function

    '文字列の左側からバイト数で切り出した文字列を返す
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetMultiByteLeft(str As String, len As Integer) As String
        ' Stays empty when the first character alone exceeds len, for example len 1 with a
        ' full-width first character.
        Dim result As String = String.Empty
        For i As Integer = 1 To str.Length
            '取り出した文字列があふれるならreturn
            If GetByteCount(str.Substring(0, i)) > len Then
                ' For "あいう" with len 5, the prefixes measure 2, 4 and 6 bytes, so the loop stops
                ' at 6 and returns "あい". A double-byte character is never split.
                Exit For
            End If
            'resultに格納
            result = str.Substring(0, i)
        Next
        Return result
    End Function

End Module
