Partial Class OptionDialog
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    Friend WithEvents LabelColorSampleSelfA As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleSelfG As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleSelfQ As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleSelfC As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCanStartUpNext As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LabelColorBoxKeywordBack As System.Windows.Forms.Label
    Friend WithEvents LabelColorBoxKeywordFore As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleKeyword As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleSelfP As System.Windows.Forms.Label
    Friend WithEvents TabKeyword As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents ListKeyword As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonKeywordAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonKeywordEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonKeywordRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonKeywordDown As System.Windows.Forms.Button
    Friend WithEvents ButtonKeywordUp As System.Windows.Forms.Button
    Friend WithEvents TabView As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonFontReset As System.Windows.Forms.Button
    Friend WithEvents CheckFixedPitchOnly As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFontSelect As System.Windows.Forms.Button
    Friend WithEvents LabelFont As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents UpDownOpacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckUseOpacity As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckInsertLogTop As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAutoReloadActiveLog As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAutoLoadActiveLog As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuKeyword As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuKeywordEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuKeywordRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuKeywordUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuKeywordDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuKeywordAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ーToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListMyCharacter As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListFriendCharacter As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonFriendCharacterRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonFriendCharacterEdit As System.Windows.Forms.Button
#End Region

End Class
