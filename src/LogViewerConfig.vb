Imports System.Xml.Serialization

''' <summary>
''' The viewer's settings, kept as XML in mhf_logview.cfg beside the exe. Load reads the file (a
''' missing file gives the defaults) and SaveToFile writes it. The font is kept by name and size.
''' </summary>
Public Class LogViewerConfig
    Implements ICloneable

    Public Character As New CharacterConfig
    Public Sound As New SoundConfig
    Public Flash As New FlashConfig
    Public Key As New KeyConfig
    Public Keyword As New KeywordConfig
    Public Color As New ColorConfig
    Public Bouyomi As New BouyomiConfig
    Public Notify As New NotifyConfig
    Public LogFormat As New LogFormat

    ''' <summary>
    ''' The window's place and size; -1 keeps the designer's place and size.
    ''' </summary>
    Public Top As Integer = -1
    Public Left As Integer = -1
    Public Width As Integer = -1
    Public Height As Integer = -1

    Public AutoLoadActiveLog As Boolean = True
    Public AutoReloadActiveLog As Boolean = True
    Public IsAutoWatch As Boolean = True
    Public IsAutoPlaySound As Boolean = False
    Public IsMinimizeToTray As Boolean = False
    Public IsReadRegistry As Boolean = True
    Public InstallDirPath As String = "C:\Program Files\CAPCOM\Monster Hunter Frontier Online\"
    Public IsForceUpdate As Boolean = False
    ''' <summary>
    ''' Milliseconds, 500 to 300000 as the options dialog allows.
    ''' </summary>
    Public UpdateInterval As Integer = 2000
    Public CanStartUpNext As Boolean = False
    Public IgnoreFileReadError As Boolean = False
    Public Honorific As String = "さん"
    Public CopyByAscendingAlways As Boolean = False
    Public TopMost As Boolean = False
    Public UseOpacity As Boolean = False
    ''' <summary>
    ''' 0.4 to 1, as the options dialog allows.
    ''' </summary>
    Public Opacity As Double = 0.8
    Public SortType As SortType = SortType.AscendingOrder

    Public DontFilterMe As Boolean = True
    Public DontFilterFriend As Boolean = True
    Public DontFilterKeyword As Boolean = True
    Public DontFilterJoinParty As Boolean = False

    Public FontName As String = "ＭＳ ゴシック"
    Public FontSize As Single = 9

    Private _Font As Font

    ''' <summary>
    ''' Made from FontName and FontSize when first read; setting it stores the font's name and size.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Font() As Font
        Get
            If _Font Is Nothing Then _Font = New Font(FontName, FontSize)
            Return _Font
        End Get
        Set(ByVal value As Font)
            ' The name asked for is kept, not the face that stands in for a missing one.
            FontName = If(String.IsNullOrEmpty(value.OriginalFontName), value.Name, value.OriginalFontName)
            FontSize = value.Size
            _Font = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the settings file; a missing file gives the defaults.
    ''' </summary>
    Public Shared Function Load(ByVal path As String) As LogViewerConfig
        If Not IO.File.Exists(path) Then Return New LogViewerConfig
        Using reader As New IO.StreamReader(path, System.Text.Encoding.UTF8)
            Return DirectCast(New XmlSerializer(GetType(LogViewerConfig)).Deserialize(reader), LogViewerConfig)
        End Using
    End Function

    Public Sub SaveToFile(ByVal path As String)
        Using writer As New IO.StreamWriter(path, False, System.Text.Encoding.UTF8)
            Dim serializer As New XmlSerializer(GetType(LogViewerConfig))
            serializer.Serialize(writer, Me)
        End Using
    End Sub

    ''' <summary>
    ''' Deep: the copy shares no part, list or keyword with the original. The Font object is shared,
    ''' as it is never changed in place.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim newConfig As LogViewerConfig = CType(Me.MemberwiseClone(), LogViewerConfig)
        newConfig.Character = CType(Character.Clone, CharacterConfig)
        newConfig.Sound = CType(Sound.Clone, SoundConfig)
        newConfig.Flash = CType(Flash.Clone, FlashConfig)
        newConfig.Key = CType(Key.Clone, KeyConfig)
        newConfig.Keyword = CType(Keyword.Clone, KeywordConfig)
        newConfig.Color = CType(Color.Clone, ColorConfig)
        newConfig.Bouyomi = CType(Bouyomi.Clone, BouyomiConfig)
        newConfig.Notify = CType(Notify.Clone, NotifyConfig)
        newConfig.LogFormat = CType(LogFormat.Clone, LogFormat)
        Return newConfig
    End Function
End Class
