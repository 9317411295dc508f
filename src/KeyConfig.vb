''' <summary>
''' The hotkey that brings the window forward.
''' </summary>
Public Class KeyConfig
    Implements ICloneable

    Public UseActivateHotkey As Boolean = False
    Public IgnoreRegistHotkeyError As Boolean = False
    Public ActivateKey As New KeyInfo

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newConfig As KeyConfig = CType(Me.MemberwiseClone(), KeyConfig)
        ' MemberwiseClone copies only the reference to ActivateKey, so the key is cloned too, and
        ' editing the copy leaves this config's key unchanged.
        newConfig.ActivateKey = CType(ActivateKey.Clone, KeyInfo)
        Return newConfig
    End Function
End Class
