Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

' Enumerations that the service proxies take as parameters. They go on the wire by member name.

Namespace WSDocuments
    '''<remarks/>
    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Enum RDSecuMoveOption
        '''<remarks/>
        AlignToDestination
    End Enum

    ''' <summary>
    ''' Annotation kinds for CreateAnnotation, which no RD code calls; no member name is known.
    ''' </summary>
    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.docarchive.example/3.0")>  _
    Public Enum AnnoType
        '''<remarks/>
        None
    End Enum
End Namespace

Namespace WSFolders
    '''<remarks/>
    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.nordatra.example/3.0")>  _
    Public Enum RDSecuMoveOption
        '''<remarks/>
        AlignToDestination
    End Enum
End Namespace

Namespace WSWeb
    ''' <summary>
    ''' Grid column-position kinds, which no RD code sends; no member name is known.
    ''' </summary>
    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Enum PositionType
        '''<remarks/>
        None
    End Enum
End Namespace

Namespace WSIndexCards
    ''' <summary>
    ''' Field types for CreateField, the same as RDIndexField.FieldType.
    ''' </summary>
    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Enum EIndexFieldType
        Numeric = 0
        Varchar = 1
        NVarchar = 2
        Datetime = 3
        Bool = 4
        [Integer] = 5
        Detail = 101
        Link = 102
    End Enum
End Namespace
