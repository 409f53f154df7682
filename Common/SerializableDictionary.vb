' Lets a Dictionary go through XmlSerializer by writing each entry as its own KeyValue element and
' reading the same elements back. The enclosing element is written and read by the caller's
' serializer.
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization

''' <summary>
''' XMLシリアライズ可能なDictionary
''' </summary>
''' <remarks></remarks>
Public Class SerializableDictionary(Of Tkey, Tvalue)
    Inherits Dictionary(Of Tkey, Tvalue)
    Implements IXmlSerializable

    Public Function GetSchema() As XmlSchema Implements IXmlSerializable.GetSchema

        Return Nothing

    End Function

    Public Sub ReadXml(ByVal reader As XmlReader) Implements IXmlSerializable.ReadXml

        Dim serializer As New XmlSerializer(GetType(KeyValue))

        ' A self-closing element has no children and no end tag, so reading past it is all that is
        ' needed.
        If reader.IsEmptyElement Then
            reader.Read()
            Return
        End If

        reader.Read()

        ' Each Deserialize call consumes one KeyValue element and leaves the reader on the next
        ' sibling or on the closing tag.
        While reader.NodeType <> XmlNodeType.EndElement

            Dim item As KeyValue = TryCast(serializer.Deserialize(reader), KeyValue)

            If item IsNot Nothing Then
                ' Add throws ArgumentException if the file holds the same key twice.
                Add(item.Key, item.Value)
            End If

        End While

        ' Consumes the closing tag so the outer reader continues after this dictionary.
        reader.Read()

    End Sub

    Public Sub WriteXml(ByVal writer As XmlWriter) Implements IXmlSerializable.WriteXml

        Dim serializer As New XmlSerializer(GetType(KeyValue))

        For Each key As Tkey In Me.Keys
            serializer.Serialize(writer, New KeyValue(key, Me(key)))
        Next

    End Sub

    Public Class KeyValue

        Private m_Key As Tkey
        Private m_Value As Tvalue

        Public Sub New()
        End Sub

        Public Sub New(ByVal keyItem As Tkey, ByVal valueItem As Tvalue)
            Key = keyItem
            Value = valueItem
        End Sub

        Public Property Key() As Tkey
            Get
                Return m_Key
            End Get
            Set(ByVal value As Tkey)
                m_Key = value
            End Set
        End Property

        Public Property Value() As Tvalue
            Get
                Return m_Value
            End Get
            Set(ByVal value As Tvalue)
                m_Value = value
            End Set
        End Property

    End Class

End Class
