' Shared helpers that turn a flat XML element into a name-to-text dictionary, and turn a
' dictionary into a document with one child element per key under a root element.
Imports System.Xml
Imports System.Xml.Linq

Public Class GlobalConstant
    ''' <summary>
    ''' Only direct child elements are read, keyed by local name without namespace. A repeated child
    ''' name makes Add throw.
    ''' </summary>
    Public Shared Function XmlToDictionary(ByRef xmlNode As XmlNode) As Dictionary(Of String, String)
        Dim xml As XElement = XElement.Parse(xmlNode.OuterXml)
        Dim result As New Dictionary(Of String, String)
        For Each item In xml.Elements()
            result.Add(item.Name.LocalName, item.Value)
        Next
        Return result
    End Function

    Public Shared Function DictionaryToXml(ByRef dic As Dictionary(Of String, String)) As XmlNode
        Dim xmlDoc = New XmlDocument()
        Dim parentNode = CreateXmlNode(xmlDoc, "root", xmlDoc, String.Empty)
        Dim listKeys = New List(Of String)

        For Each key In dic.Keys
            listKeys.Add(key)
        Next

        For Each key In listKeys
            CreateXmlNode(xmlDoc, key, parentNode, dic(key))
        Next

        ' Returns the XmlDocument itself, not the root element.
        Return xmlDoc
    End Function

    Public Shared Function CreateXmlNode(ByRef xmlDocument As XmlDocument, ByRef nodeName As String, ByRef appendTo As XmlNode, ByRef innerText As String) As XmlNode
        Dim myXmlNode As XmlNode = xmlDocument.CreateElement(nodeName)
        ' A null or empty value leaves the element empty instead of setting its text.
        If Not String.IsNullOrEmpty(innerText) Then
            myXmlNode.InnerText = innerText
        End If
        appendTo.AppendChild(myXmlNode)
        Return myXmlNode
    End Function
End Class
