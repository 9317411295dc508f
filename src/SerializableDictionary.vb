Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' A Dictionary the XML serializer can write and read: each entry is an item element holding a
''' key and a value element. A dictionary read back has the default comparer.
''' </summary>
Public Class SerializableDictionary(Of TKey, TValue)
    Inherits Dictionary(Of TKey, TValue)
    Implements IXmlSerializable

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal comparer As IEqualityComparer(Of TKey))
        MyBase.New(comparer)
    End Sub

    Public Sub New(ByVal dictionary As IDictionary(Of TKey, TValue), ByVal comparer As IEqualityComparer(Of TKey))
        MyBase.New(dictionary, comparer)
    End Sub

    Public Function GetSchema() As Schema.XmlSchema Implements IXmlSerializable.GetSchema
        Return Nothing
    End Function

    Public Sub ReadXml(ByVal reader As XmlReader) Implements IXmlSerializable.ReadXml
        Dim keySerializer As New XmlSerializer(GetType(TKey))
        Dim valueSerializer As New XmlSerializer(GetType(TValue))
        ' The empty-element flag must be taken before Read moves past the start tag. An empty
        ' wrapper such as <x/> has no end tag, so returning here keeps the ReadEndElement at the
        ' end from being called.
        Dim isEmpty As Boolean = reader.IsEmptyElement
        reader.Read()
        If isEmpty Then Return

        ' MoveToContent skips whitespace between items, so the loop ends only at the wrapper's end
        ' tag.
        reader.MoveToContent()
        While reader.NodeType = XmlNodeType.Element
            reader.ReadStartElement("item")
            reader.ReadStartElement("key")
            ' Each key and value is its own root element written by its type's serializer, nested
            ' inside key or value.
            Dim key As TKey = CType(keySerializer.Deserialize(reader), TKey)
            reader.ReadEndElement()
            reader.ReadStartElement("value")
            Dim value As TValue = CType(valueSerializer.Deserialize(reader), TValue)
            reader.ReadEndElement()
            reader.ReadEndElement()
            ' Dictionary.Add throws on a key that appears twice in the XML.
            Me.Add(key, value)
            reader.MoveToContent()
        End While
        ' Consumes the wrapper's end tag so the outer reader resumes after the dictionary.
        reader.ReadEndElement()
    End Sub

    Public Sub WriteXml(ByVal writer As XmlWriter) Implements IXmlSerializable.WriteXml
        Dim keySerializer As New XmlSerializer(GetType(TKey))
        Dim valueSerializer As New XmlSerializer(GetType(TValue))
        ' Writes no wrapper element of its own, since the caller's serializer writes it. Items
        ' follow the dictionary's enumeration order, which ReadXml rebuilds by Add.
        For Each pair As KeyValuePair(Of TKey, TValue) In Me
            writer.WriteStartElement("item")
            writer.WriteStartElement("key")
            keySerializer.Serialize(writer, pair.Key)
            writer.WriteEndElement()
            writer.WriteStartElement("value")
            valueSerializer.Serialize(writer, pair.Value)
            writer.WriteEndElement()
            writer.WriteEndElement()
        Next
    End Sub
End Class
