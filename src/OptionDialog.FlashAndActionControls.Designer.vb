Partial Class OptionDialog
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"

    Friend WithEvents CheckBoxC As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonC As System.Windows.Forms.Button
    Friend WithEvents ButtonTC As System.Windows.Forms.Button
    Friend WithEvents TextSoundC As System.Windows.Forms.TextBox
    Friend WithEvents LabelColorBoxC As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleC As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFriendC As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TabFlash As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxFlashWindowFriend As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxFlashWindowP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowQ As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowA As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowKeyword As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxFlashWindowFriendP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowFriendA As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowFriendQ As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowFriendF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowFriendC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFlashWindowFriendG As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxFlashWindow As System.Windows.Forms.CheckBox
    Friend WithEvents LabelColorBoxBack As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNoFlashWindowByMine As System.Windows.Forms.CheckBox
    Friend WithEvents TabAction As TabPage
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents UpDownUpdateInterval As NumericUpDown
    Friend WithEvents CheckForceUpdate As CheckBox
    Friend WithEvents CheckAutoPlaySound As CheckBox
    Friend WithEvents CheckAutoWatch As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents ButtonInstallDir As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents TextInstallDirPath As TextBox
    Friend WithEvents CheckReadRegistry As CheckBox
    Friend WithEvents CheckMinimizeToTray As CheckBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents CheckBoxUseHotKeyForActivate As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBoxAlt As CheckBox
    Friend WithEvents CheckBoxCtrl As CheckBox
    Friend WithEvents CheckBoxShift As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents CheckBoxIngoreHotkeyRegistError As CheckBox
    Friend WithEvents LabelColorBoxSelfP As Label
    Friend WithEvents LabelColorBoxSelfQ As Label
    Friend WithEvents LabelColorBoxSelfC As Label
    Friend WithEvents LabelColorBoxSelfG As Label
    Friend WithEvents LabelColorBoxSelfF As Label
    Friend WithEvents LabelColorBoxSelfA As Label
    Friend WithEvents LabelColorSampleSelfF As Label
#End Region

End Class
