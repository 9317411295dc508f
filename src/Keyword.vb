Imports System.Text.RegularExpressions
Imports System.Xml.Serialization

''' <summary>
''' A keyword rule. A text matches when one of Keys is found in it, every one of AndKeys is found
''' and none of NotKeys is found. IgnoreCase makes "abc" and "ABC" alike, IgnoreKanaType makes
''' hiragana and katakana alike, and IgnoreWidth makes full-width and half-width characters alike.
''' </summary>
Public Class Keyword
    Implements ICloneable

    Public Property Keys As New List(Of String)
    Public Property AndKeys As New List(Of String)
    Public Property NotKeys As New List(Of String)
    Public Property Enabled As Boolean = True

    Public Property UseOwnColor As Boolean = False
    ''' <summary>
    ''' The colours as ARGB values for the settings file; 0 stands for Color.Empty, no colour.
    ''' </summary>
    Public Property ForeColorValue As Integer = 0
    Public Property BackColorValue As Integer = 0

    Public Property UseOwnSound As Boolean = False
    Public Property SoundFileName As String = ""

    Public Property IgnoreCase As Boolean = False
    Public Property IgnoreKanaType As Boolean = False
    Public Property IgnoreWidth As Boolean = False

    <XmlIgnore()> _
    Public Property ForeColor() As Color
        Get
            Return If(ForeColorValue = 0, Color.Empty, Color.FromArgb(ForeColorValue))
        End Get
        Set(ByVal value As Color)
            ForeColorValue = If(value.IsEmpty, 0, value.ToArgb)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property BackColor() As Color
        Get
            Return If(BackColorValue = 0, Color.Empty, Color.FromArgb(BackColorValue))
        End Get
        Set(ByVal value As Color)
            BackColorValue = If(value.IsEmpty, 0, value.ToArgb)
        End Set
    End Property

    ''' <summary>
    ''' The first key found, when every AND key is found and no NOT key is; otherwise a failed
    ''' match. Index and Value refer to the text as the ignore options have converted it.
    ''' </summary>
    Public Function Match(ByVal text As String) As Match
        Dim failed As Match = System.Text.RegularExpressions.Match.Empty
        If Keys.Count = 0 Then Return failed

        Dim options As RegexOptions = If(IgnoreCase, RegexOptions.IgnoreCase, RegexOptions.None)
        Dim target As String = Convert(text)
        Dim found As Match = Regex.Match(target, String.Join("|", Keys.Select(Function(k) Regex.Escape(Convert(k))).ToArray), options)
        If Not found.Success Then Return found

        For Each k As String In AndKeys
            If Not Regex.IsMatch(target, Regex.Escape(Convert(k)), options) Then Return failed
        Next
        For Each k As String In NotKeys
            If Regex.IsMatch(target, Regex.Escape(Convert(k)), options) Then Return failed
        Next
        Return found
    End Function

    ''' <summary>
    ''' Hiragana become katakana, then full-width characters become half-width, so "が", "ガ" and
    ''' "ｶﾞ" end alike when both options are on.
    ''' </summary>
    Private Function Convert(ByVal str As String) As String
        If IgnoreKanaType Then str = StrConv(str, VbStrConv.Katakana, &H411)
        If IgnoreWidth Then str = str.ToNarrow()
        Return str
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim k As Keyword = TryCast(obj, Keyword)
        If k Is Nothing Then Return False
        Return Keys.SequenceEqual(k.Keys) AndAlso AndKeys.SequenceEqual(k.AndKeys) AndAlso NotKeys.SequenceEqual(k.NotKeys) AndAlso _
            Enabled = k.Enabled AndAlso UseOwnColor = k.UseOwnColor AndAlso _
            ForeColorValue = k.ForeColorValue AndAlso BackColorValue = k.BackColorValue AndAlso _
            UseOwnSound = k.UseOwnSound AndAlso SoundFileName = k.SoundFileName AndAlso _
            IgnoreCase = k.IgnoreCase AndAlso IgnoreKanaType = k.IgnoreKanaType AndAlso IgnoreWidth = k.IgnoreWidth
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return String.Join(" ", Keys.ToArray).GetHashCode()
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim k As Keyword = CType(Me.MemberwiseClone(), Keyword)
        k.Keys = New List(Of String)(Keys)
        k.AndKeys = New List(Of String)(AndKeys)
        k.NotKeys = New List(Of String)(NotKeys)
        Return k
    End Function
End Class
