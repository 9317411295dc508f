Imports System.Xml.Serialization

''' <summary>
''' A hotkey: a key and its Shift, Ctrl and Alt modifiers.
''' </summary>
Public Class KeyInfo
    Implements ICloneable

    Private Const MOD_ALT As Integer = 1
    Private Const MOD_CONTROL As Integer = 2
    Private Const MOD_SHIFT As Integer = 4

    ''' <summary>
    ''' Space, as OptionDialog's key box shows before a key is chosen; the dialog keeps a key only
    ''' when HotKeyMap maps it.
    ''' </summary>
    Public Property Key As Keys = Keys.Space
    Public Property IsShift As Boolean = False
    Public Property IsCtrl As Boolean = False
    Public Property IsAlt As Boolean = False

    ''' <summary>
    ''' The modifiers as RegisterHotKey takes them, e.g. Ctrl and Shift give 6.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property Modifier() As Integer
        Get
            Return If(IsAlt, MOD_ALT, 0) Or If(IsCtrl, MOD_CONTROL, 0) Or If(IsShift, MOD_SHIFT, 0)
        End Get
    End Property

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim k As KeyInfo = TryCast(obj, KeyInfo)
        If k Is Nothing Then Return False
        Return Key = k.Key AndAlso IsShift = k.IsShift AndAlso IsCtrl = k.IsCtrl AndAlso IsAlt = k.IsAlt
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return CInt(Key) Xor (Modifier << 16)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
