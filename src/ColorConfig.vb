''' <summary>
''' Stores chat display colors as Win32 integer fields, which are the serialized form. Each one is
''' exposed as a Color property marked XmlIgnore, which converts through ColorTranslator on every
''' read and write. The Self properties fall back to the matching non-Self color when their stored
''' value is -1. ChatColors and ChatColorsSelf gather the properties into nine-slot arrays in one
''' fixed order for position-based lookup. Every field is an Integer, so Clone is a plain
''' MemberwiseClone.
''' </summary>
Public Class ColorConfig
    Implements ICloneable

    ''' <summary>
    ''' ToWin32 packs a color as R + G*256 + B*65536 and drops alpha, so stored values range from 0
    ''' to &amp;HFFFFFF. For the ChatColorValueA default, FromArgb(&amp;HE6, &amp;HBF, &amp;H59)
    ''' becomes &amp;H59BFE6, which is 5881830.
    ''' </summary>
    Public BackColorValue As Integer = System.Drawing.ColorTranslator.ToWin32(Color.White)
    Public ChatColorValueA As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HE6, &HBF, &H59))
    Public ChatColorValueF As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&H6D, &HE7, &HDB))
    Public ChatColorValueG As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&H54, &HD6, &H54))
    Public ChatColorValueC As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HB7, &H6F, &HFF))
    Public ChatColorValueQ As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HFF, &H6A, &HB5))
    Public ChatColorValueP As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HEA, &H9A, &H80))
    Public ChatColorValueH As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HFF, &H5B, &H5B))
    Public ChatColorValueM As Integer = System.Drawing.ColorTranslator.ToWin32(Color.Gray)
    ''' <summary>
    ''' M and System default to the same gray, and ChatColors places them at indices 7 and 8.
    ''' </summary>
    Public ChatColorValueSystem As Integer = System.Drawing.ColorTranslator.ToWin32(Color.Gray)
    ''' <summary>
    ''' These defaults are concrete colors, so the -1 fallback in the Self getters only applies once
    ''' -1 has been stored, for example by deserialized data. No setter can produce -1, since
    ''' ToWin32 never returns a negative number.
    ''' </summary>
    Public ChatColorValueSelfA As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HBA, &H8E, &H1B))
    Public ChatColorValueSelfF As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&H21, &HC9, &HB8))
    Public ChatColorValueSelfG As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&H25, &H9A, &H25))
    Public ChatColorValueSelfC As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&H9B, &H37, &HFF))
    Public ChatColorValueSelfQ As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HFF, &H2B, &H95))
    Public ChatColorValueSelfP As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HDE, &H61, &H36))
    Public ChatColorValueSelfH As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HE3, &H1C, &H1C))

    ''' <summary>
    ''' The keyword colors are not part of ChatColors or ChatColorsSelf and are reached through
    ''' their own properties.
    ''' </summary>
    Public KeywordBackColorValue As Integer = System.Drawing.ColorTranslator.ToWin32(Color.FromArgb(&HB0, &HC4, &HDE))
    Public KeywordForeColorValue As Integer = System.Drawing.ColorTranslator.ToWin32(Color.Black)


    ''' <summary>
    ''' XmlIgnore keeps the Color property out of the XML, so only the Integer field is written and
    ''' read. The property is a view over that field with no state of its own.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property BackColor() As Color
        Get
            ' The color read back is fully opaque whatever alpha was set, because the Win32 form
            ' holds only red, green and blue.
            Return System.Drawing.ColorTranslator.FromWin32(BackColorValue)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ' Assigning only when the packed value differs leaves the field in the same state as
            ' an unconditional write would. ChatColorF and most later setters write
            ' unconditionally.
            If win32Color <> BackColorValue Then
                BackColorValue = win32Color
            End If
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorA() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueA)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            If win32Color <> ChatColorValueA Then
                ChatColorValueA = win32Color
            End If
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorF() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueF)
        End Get
        Set(ByVal value As Color)
            ' Alpha of the incoming color is dropped here, so setting a half-transparent color and
            ' reading it back gives the same RGB with full opacity.
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueF = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorG() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueG)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueG = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorQ() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueQ)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueQ = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorP() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueP)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueP = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorC() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueC)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueC = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorH() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueH)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueH = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorM() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueM)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueM = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSystem() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(ChatColorValueSystem)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSystem = win32Color
        End Set
    End Property


    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfA() As Color
        Get
            Dim win32Color = ChatColorValueSelfA
            ' -1 means follow the base color. With ChatColorValueSelfA = -1 and ChatColorValueA =
            ' 5881830, the getter returns the color (&HE6, &HBF, &H59), and later changes to
            ' ChatColorA show through until a Self color is set.
            If win32Color = -1 Then
                win32Color = ChatColorValueA
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            ' Setting a Self color replaces any -1, so after one assignment this getter no longer
            ' tracks ChatColorA. No setter can restore the fallback, because ToWin32 never yields
            ' -1.
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            If win32Color <> ChatColorValueSelfA Then
                ChatColorValueSelfA = win32Color
            End If
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfF() As Color
        Get
            Dim win32Color = ChatColorValueSelfF
            ' Same -1 fallback as ChatColorSelfA, here reading ChatColorValueF.
            If win32Color = -1 Then
                win32Color = ChatColorValueF
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfF = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfG() As Color
        Get
            Dim win32Color = ChatColorValueSelfG
            If win32Color = -1 Then
                win32Color = ChatColorValueG
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfG = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfQ() As Color
        Get
            Dim win32Color = ChatColorValueSelfQ
            If win32Color = -1 Then
                win32Color = ChatColorValueQ
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfQ = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfP() As Color
        Get
            Dim win32Color = ChatColorValueSelfP
            If win32Color = -1 Then
                win32Color = ChatColorValueP
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfP = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfC() As Color
        Get
            Dim win32Color = ChatColorValueSelfC
            If win32Color = -1 Then
                win32Color = ChatColorValueC
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfC = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property ChatColorSelfH() As Color
        Get
            Dim win32Color = ChatColorValueSelfH
            If win32Color = -1 Then
                win32Color = ChatColorValueH
            End If
            Return System.Drawing.ColorTranslator.FromWin32(win32Color)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            ChatColorValueSelfH = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property KeywordBackColor() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(KeywordBackColorValue)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            KeywordBackColorValue = win32Color
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property KeywordForeColor() As Color
        Get
            Return System.Drawing.ColorTranslator.FromWin32(KeywordForeColorValue)
        End Get
        Set(ByVal value As Color)
            Dim win32Color = System.Drawing.ColorTranslator.ToWin32(value)
            KeywordForeColorValue = win32Color
        End Set
    End Property


    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property ChatColors() As Color()
        Get
            ' The order is A, F, G, Q, P, C, H, M, System, which differs from the field
            ' declaration order where C comes before Q. So ChatColors(3) is ChatColorQ, not
            ' ChatColorC; index 7 is M and index 8 is System.
            Return New Color() {ChatColorA, _
                                ChatColorF, _
                                ChatColorG, _
                                ChatColorQ, _
                                ChatColorP, _
                                ChatColorC, _
                                ChatColorH, _
                                ChatColorM, _
                                ChatColorSystem}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property ChatColorsSelf() As Color()
        Get
            ' cc(8) allocates nine slots, indices 0 to 8, matching the length of ChatColors so
            ' both arrays share one index scheme.
            Dim cc(8) As Color
            cc(0) = ChatColorSelfA
            cc(1) = ChatColorSelfF
            cc(2) = ChatColorSelfG
            cc(3) = ChatColorSelfQ
            cc(4) = ChatColorSelfP
            cc(5) = ChatColorSelfC
            cc(6) = ChatColorSelfH
            ' Assigning Nothing to a Color slot stores Color.Empty, so the M and System positions
            ' have no self variant and callers see Color.Empty there.
            cc(7) = Nothing
            cc(8) = Nothing

            Return cc
        End Get
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' A shallow copy is a full copy here because every field is an Integer.
        Return MemberwiseClone()
    End Function
End Class
