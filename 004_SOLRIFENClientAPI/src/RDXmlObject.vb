Imports System.Xml

''' <summary>
''' Base for objects that read values by name from an XML node and fall back to other sources when
''' there is no node. When _node is set, Props reads and writes the node's attributes, and the
''' default Child property returns the inner text of a child element; both return an empty string
''' when the name is missing. When _node is Nothing, Props uses the local _value table and then asks
''' _parent, and Child asks _parent directly, so a node-less object takes its values from up the
''' parent chain.
''' </summary>
<Microsoft.VisualBasic.ComClass("385ED4A7-53D7-433e-9AC9-FE4808AD3110", "3ACD18A1-AD1C-4455-8BE0-72C40274A6FD", "CE553A84-6102-4cde-9F01-B8B628624B3A")> _
Public Class RDXmlObject

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "385ED4A7-53D7-433e-9AC9-FE4808AD3110"
    Public Const InterfaceId As String = "3ACD18A1-AD1C-4455-8BE0-72C40274A6FD"
    Public Const EventsId As String = "CE553A84-6102-4cde-9F01-B8B628624B3A"
#End Region

    ''' <summary>
    ''' Consulted only when _node is Nothing, as the next place that Props and Child look.
    ''' </summary>
    Protected _parent As RDXmlObject
    Private _node As XmlNode
    Public Overridable Property Node() As XmlNode
        Get
            Return _node
        End Get
        Set(ByVal value As XmlNode)
            _node = value
        End Set
    End Property

    Public Sub New(ByRef node As XmlNode, ByRef parent As RDXmlObject)
        _node = node
        _parent = parent
    End Sub

    ''' <summary>
    ''' Replaces &amp; first so that the ampersands added by the later replacements are not escaped
    ''' a second time; for example "a&lt;b&amp;c" becomes "a&amp;lt;b&amp;amp;c".
    ''' </summary>
    Public Function FormatXmlString(ByVal val As String) As String
        Return val.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function

    Protected _value As New Hashtable
    Friend Property Props(ByVal attName As String) As String
        Get
            If _node Is Nothing Then
                If _value.Contains(attName) Then
                    Return _value(attName)
                Else
                    If _parent Is Nothing Then
                        Return ""
                    Else
                        ' The recursion stops at the first ancestor that has the key in its table
                        ' or has a node, or at a root with no parent, which yields "".
                        Return _parent.Props(attName)
                    End If
                End If
            Else
                If _node.Attributes(attName) Is Nothing Then
                    Return ""
                Else
                    Return _node.Attributes(attName).Value
                End If
            End If
        End Get
        Set(ByVal value As String)
            If _node Is Nothing Then
                ' The check avoids Hashtable.Add, which throws on a key that is already present.
                If _value.Contains(attName) Then
                    _value(attName) = value
                Else
                    _value.Add(attName, value)
                End If
            Else
                ' With a node, only attributes that already exist are changed, and setting a
                ' missing attribute does nothing.
                If _node.Attributes(attName) IsNot Nothing Then
                    _node.Attributes(attName).Value = value
                End If
            End If
        End Set
    End Property

    Default Friend ReadOnly Property Child(ByVal name As String) As String
        Get
            If _node Is Nothing Then
                If _parent Is Nothing Then
                    Return ""
                Else
                    ' Child never consults _value, so names stored through Props cannot be read
                    ' here.
                    Return _parent.Child(name)
                End If
            Else
                ' The XmlNode indexer returns the first child element with this name, so any later
                ' elements with the same name are ignored.
                If _node(name) Is Nothing Then
                    Return ""
                Else
                    Return _node(name).InnerText
                End If
            End If
        End Get
    End Property

End Class
