' Holds an NPC's ID, name and NpcType in backing fields that the properties read and write
' directly. The only constructor takes the ID and name. Type is not set there, so it stays
' NpcType.None until assigned.
Imports System.Xml.Serialization

Public Class Npc

    Private _ID As String
    ''' <summary>NPCの識別IDを取得、設定します</summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Private _Name As String
    ''' <summary>NPCの名前を取得、設定します</summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    ''' <summary>
    ''' The default applies because the constructor never assigns Type.
    ''' </summary>
    Private _Type As NpcType = NpcType.None
    ''' <summary>NPCのタイプを取得、設定します</summary>
    Public Property Type() As NpcType
        Get
            Return _Type
        End Get
        Set(ByVal Value As NpcType)
            _Type = Value
        End Set
    End Property

    ''' <param name="id">ID</param>
    ''' <param name="name">名前</param>
    Public Sub New(ByVal id As String, ByVal name As String)
        ' Assigning through the properties keeps any later setter logic in effect for constructed
        ' instances.
        Me.ID = id
        Me.Name = name
    End Sub

End Class
