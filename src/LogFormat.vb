' Holds the date, time and name display settings for one log line and turns them into a composite
' format string for String.Format. ToString builds a "{1:...}" date-time placeholder from the six
' date and time settings, then appends an ID placeholder chosen by IDFormatType and WithID.
' DateTimeLength computes the character width those same settings produce, so its Select Case
' chain must be kept in step with ToString's when a format option changes. Equals compares the
' seven format types and WithID, and Clone copies all fields.
Imports System

''' <summary>
''' Log出力オブジェクト
''' </summary>
''' <remarks></remarks>
Public Class LogFormat
    Implements ICloneable

    Private _YearFormatType As YearFormatType
    ''' <summary>
    ''' 年の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property YearFormatType() As YearFormatType
        Get
            Return Me._YearFormatType
        End Get
        Set(ByVal value As YearFormatType)
            Me._YearFormatType = value

        End Set
    End Property
    Private _MonthFormatType As MonthFormatType
    ''' <summary>
    ''' 月の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MonthFormatType() As MonthFormatType
        Get
            Return Me._MonthFormatType
        End Get
        Set(ByVal value As MonthFormatType)
            Me._MonthFormatType = value
        End Set
    End Property
    Private _DayFormatType As DayFormatType
    ''' <summary>
    ''' 日の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DayFormatType() As DayFormatType
        Get
            Return Me._DayFormatType
        End Get
        Set(ByVal value As DayFormatType)
            Me._DayFormatType = value
        End Set
    End Property
    Private _HourFormatType As HourFormatType
    ''' <summary>
    ''' 時の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HourFormatType() As HourFormatType
        Get
            Return Me._HourFormatType
        End Get
        Set(ByVal value As HourFormatType)
            Me._HourFormatType = value
        End Set
    End Property
    Private _MinuteFormatType As MinuteFormatType
    ''' <summary>
    ''' 分の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MinuteFormatType() As MinuteFormatType
        Get
            Return Me._MinuteFormatType
        End Get
        Set(ByVal value As MinuteFormatType)
            Me._MinuteFormatType = value
        End Set
    End Property
    Private _SecondFormatType As SecondFormatType
    ''' <summary>
    ''' 秒の表示形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SecondFormatType() As SecondFormatType
        Get
            Return Me._SecondFormatType
        End Get
        Set(ByVal value As SecondFormatType)
            Me._SecondFormatType = value
        End Set
    End Property
    Private _IDFormatType As IDFormatType
    ''' <summary>
    ''' 名前表示の形式
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IDFormatType() As IDFormatType
        Get
            Return Me._IDFormatType
        End Get
        Set(ByVal value As IDFormatType)
            Me._IDFormatType = value
        End Set
    End Property
    Private _DateTimeLength As Integer
    ''' <summary>
    ''' 時間形式の表示文字数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateTimeLength() As Integer
        Get

            ' Width of the prefix ToString builds. width counts the date part and timeWidth the time
            ' part, each with its own separators ("yyyy/" is 5, "/dd" is 3, "HH:" is 3, ":ss" is 3).
            ' Example: YYYY, MM, DD, HH, MM, SS gives 10 + 1 + 8 + 1 = 20, and IDOnly makes it 35.
            Dim width As Integer = 0
            Dim timeWidth As Integer = 0
            '年
            Select Case Me.YearFormatType
                Case YearFormatType.YYYY
                    width += 5
                Case YearFormatType.YY
                    width += 3
                Case YearFormatType.None
            End Select
            '月
            Select Case Me.MonthFormatType
                Case MonthFormatType.MM
                    width += 2
                Case MonthFormatType.None
            End Select
            '日
            Select Case Me.DayFormatType
                Case DayFormatType.DD
                    width += 3
                Case DayFormatType.None
            End Select
            '時
            Select Case Me.HourFormatType
                Case HourFormatType.HH
                    timeWidth += 3
                Case HourFormatType.None
            End Select
            '分
            Select Case Me.MinuteFormatType
                Case MinuteFormatType.MM
                    timeWidth += 2
                Case MinuteFormatType.None
            End Select
            '秒
            Select Case Me.SecondFormatType
                Case SecondFormatType.SS
                    timeWidth += 3
                Case SecondFormatType.None
            End Select
            ' The date and time parts are joined by one space only when both exist, matching the "
            ' " that ToString inserts. With the constructor defaults the date part is 3 + 2 + 3 =
            ' 8 and the time part 8, so width reaches 17 here.
            If width <> 0 AndAlso timeWidth <> 0 Then
                width += 1 '" "分
            End If
            If timeWidth <> 0 Then
                width += timeWidth
            End If
            ' The extra 1 matches the space in "} " after the date placeholder. It is skipped when
            ' no date or time part is shown, because ToString then drops the whole placeholder.
            ' With the defaults this gives 17 + 1 = 18.
            If width > 0 Then
                width += 1 'ログタイムとの空白文字　予備のタイムフォーマット用
            End If

            ' Both WithID branches of ToString pad to the same width, so WithID does not change
            ' the result: 14 or 22 characters plus a trailing space. The defaults add 15 for 33 in
            ' total, and any other IDFormatType value adds nothing.
            Select Case Me.IDFormatType
                Case IDFormatType.IDOnly
                    width += 15 '桁数15 "{0,-14} "
                Case IDFormatType.NameWithID
                    width += 23 '名前の桁数9char+ID14char数字16文字 "{9,-22} "
            End Select

            Return width
        End Get
        Set(ByVal value As Integer)
            Me._DateTimeLength = value
        End Set
    End Property
    ''' <summary>
    ''' ID表示モードかどうか
    ''' </summary>
    ''' <remarks></remarks>
    Public WithID As Boolean
    ''' <summary>
    ''' 出力オブジェクトを生成します。
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' These defaults produce the format "{1:yy/MM/dd HH:mm:ss} {7,-14} " and a DateTimeLength
        ' of 33.
        Me.YearFormatType = YearFormatType.YY
        Me.MonthFormatType = MonthFormatType.MM
        Me.DayFormatType = DayFormatType.DD
        Me.HourFormatType = HourFormatType.HH
        Me.MinuteFormatType = MinuteFormatType.MM
        Me.SecondFormatType = SecondFormatType.SS
        Me.IDFormatType = IDFormatType.IDOnly
        Me.WithID = False
    End Sub
    ''' <summary>
    ''' 等しいかどうかを判定します。
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing Then Return False

        ' TryCast yields Nothing for an object that is not a LogFormat, so another type compares
        ' unequal instead of throwing.
        Dim o As LogFormat = TryCast(obj, LogFormat)
        If o Is Nothing Then Return False

        If o.YearFormatType <> Me.YearFormatType Then Return False
        If o.MonthFormatType <> Me.MonthFormatType Then Return False
        If o.DayFormatType <> Me.DayFormatType Then Return False
        If o.HourFormatType <> Me.HourFormatType Then Return False
        If o.MinuteFormatType <> Me.MinuteFormatType Then Return False
        If o.SecondFormatType <> Me.SecondFormatType Then Return False
        If o.IDFormatType <> Me.IDFormatType Then Return False
        ' Xor is True exactly when the two WithID flags differ.
        If o.WithID Xor Me.WithID Then Return False

        Return True
    End Function
    ''' <summary>
    ''' 形式を出力します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String
        ' The parameterless override includes the ID placeholder.
        Return ToString(False)
    End Function
    ''' <summary>
    ''' 形式を出力します。
    ''' </summary>
    ''' <param name="WithoutName">名前を含まずに表示するかどうか</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ToString(ByVal WithoutName As Boolean) As String
        ' The result is a composite format string. Placeholder 1 gets the date and time through a
        ' custom date-time format, and placeholder 0, 7 or 9 gets the ID column, so the caller
        ' must pass at least as many arguments as the highest index used or String.Format throws.
        Dim strlog As String = String.Empty
        Dim timelog As String = String.Empty
        Dim YMD As Boolean = False
        Dim HMS As Boolean = False
        ' The opening "{1:" is written before it is known whether any part is shown; it is
        ' discarded further down when neither YMD nor HMS is set.
        strlog &= "{1:"
        '年
        Select Case Me.YearFormatType
            Case YearFormatType.YYYY
                strlog &= "yyyy/"
                YMD = True
            Case YearFormatType.YY
                strlog &= "yy/"
                YMD = True
            Case YearFormatType.None
        End Select
        '月
        Select Case Me.MonthFormatType
            Case MonthFormatType.MM
                strlog &= "MM"
                YMD = True
            Case MonthFormatType.None
        End Select
        '日
        Select Case Me.DayFormatType
            Case DayFormatType.DD
                strlog &= "/dd"
                YMD = True
            Case DayFormatType.None
        End Select
        '時
        Select Case Me.HourFormatType
            ' The time part is collected separately so that it can follow the date after a single
            ' space.
            Case HourFormatType.HH
                timelog &= "HH:"
                HMS = True
            Case HourFormatType.None
        End Select
        '分
        Select Case Me.MinuteFormatType
            Case MinuteFormatType.MM
                timelog &= "mm"
                HMS = True
            Case MinuteFormatType.None
        End Select
        '秒
        Select Case Me.SecondFormatType
            Case SecondFormatType.SS
                timelog &= ":ss"
                HMS = True
            Case SecondFormatType.None
        End Select
        ' With the defaults, strlog holds "{1:yy/MM/dd" and timelog holds "HH:mm:ss", giving
        ' "{1:yy/MM/dd HH:mm:ss} ". Its formatted text is 17 characters plus the space, which is
        ' the 18 that DateTimeLength counts.
        If YMD Then
            If HMS Then
                strlog &= " "
            End If
        End If
        If HMS Then
            strlog &= timelog
        End If
        strlog &= "} "
        ' With every date and time setting at None, the placeholder and its trailing space vanish,
        ' so the output starts with the ID column or is empty.
        If Not YMD AndAlso Not HMS Then
            strlog = ""
        End If
        ' WithoutName returns only the date and time part, without the ID placeholder.
        If WithoutName Then Return strlog

        ' Negative alignment left-aligns the argument and pads it to 14 or 22 characters, and
        ' WithID picks argument 0 or 9 instead of 7. Longer values are not cut, so the column can
        ' grow past the width DateTimeLength counts.
        Select Case Me.IDFormatType
            Case IDFormatType.IDOnly
                If WithID Then
                    strlog &= "{0,-14} "
                Else
                    strlog &= "{7,-14} "
                End If
            Case IDFormatType.NameWithID
                If WithID Then
                    strlog &= "{9,-22} "
                Else
                    strlog &= "{7,-22} "
                End If
        End Select
        Return strlog
    End Function
    ''' <summary>
    ''' ログフォーマットを複製します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies every field, so the copy is Equal to this instance until either
        ' of them changes.
        Return Me.MemberwiseClone()
    End Function
End Class
