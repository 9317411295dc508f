' Declares a designer-style options form with controls for filter exceptions, a system color
' sample, a partner-character list with add, edit and remove buttons and a matching context menu,
' an honorific box and an ascending-copy option, plus private fields for the configuration,
' character and keyword lists, and older key, format and network values.
Imports System.Drawing.Text
Imports mhf_logview.Win32API

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionDialog
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets methods of this class attach to their events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents CheckBoxDontFilterKeyword As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDontFilterFriend As System.Windows.Forms.CheckBox
    Friend WithEvents LabelColorBoxSystem As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LabelColorSampleSystem As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDontFilterJoinParty As System.Windows.Forms.CheckBox
    Friend WithEvents TabFilter As System.Windows.Forms.TabPage
    Friend WithEvents ButtonPartnerCharacterRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonPartnerCharacterEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonPartnerCharacterAdd As System.Windows.Forms.Button
    Friend WithEvents ListPartnerCharacter As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuPartnerCharacter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuPartnerCharacterEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPartnerCharacterRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPartnerCharacterAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextHonorific As System.Windows.Forms.TextBox
    Friend WithEvents CheckCopyByAscendingAlways As System.Windows.Forms.CheckBox

    Private _Config As LogViewerConfig

    Private _SortType As SortType

    ''' <summary>
    ''' The flag is a separate Boolean from _Opacity, so the Double value stays stored whether or
    ''' not the flag is set.
    ''' </summary>
    Private _UseOpacity As Boolean

    Private _Opacity As Double

    ''' <summary>
    ''' Each character category has its own CharacterList, so my, friend and partner characters are
    ''' held as three separate collections.
    ''' </summary>
    Private _MyCharacters As CharacterList
    Private _FriendCharacters As CharacterList
    Private _PartnerCharacters As CharacterList
    Private _Keywords As List(Of Keyword)

    Private _IsForceUpdate As Boolean
    Private _UpdateInterval As Integer
    Private _OldActivateKey As KeyInfo
    Private _OldLogFormat As LogFormat

    Private oldHost As String
    Private oldPass As String
    Private oldPort As Integer

    ''' <summary>
    ''' _DontFilterKeyword, _DontFilterFriend and _DontFilterJoinParty share their names with the
    ''' CheckBoxDontFilter controls declared above.
    ''' </summary>
    Private _DontFilterMe As Boolean
    Private _DontFilterFriend As Boolean
    Private _DontFilterKeyword As Boolean
    Private _DontFilterJoinParty As Boolean

End Class
