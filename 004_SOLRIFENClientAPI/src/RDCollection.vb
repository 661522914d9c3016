''' <summary>
''' Holds a list of RD objects together with the RDType given at construction, on top of an
''' ArrayList. Add accepts any Object and does not check it against Type. Item casts each element
''' back to RDObject when it is read.
''' </summary>
<ComClass(RDCollection.ClassId, RDCollection.InterfaceId, RDCollection.EventsId)> _
Public Class RDCollection

    Public Const ClassId As String = "69baae6c-2971-4a42-9917-52a4d60710c2"
    Public Const InterfaceId As String = "801a828f-fb60-4495-9284-6a54e083fdcc"
    Public Const EventsId As String = "1737a0bd-9e04-471a-ae9f-19e296f333a1"

    Private _type As RDType
    Private _list As ArrayList

    Enum RDType
        Any
        RDDocument
        RDField
        RDFolder
        RDIndexCard
        RDUser
        RDGroup
    End Enum

    Public Sub New(ByVal type As RDType)
        _list = New ArrayList
        _type = type
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return _list.Count
        End Get
    End Property

    Default Public ReadOnly Property Item( _
        ByVal index As Integer) As RDObject
        Get
            ' An index outside 0 to Count - 1 makes ArrayList throw ArgumentOutOfRangeException,
            ' and an element that is not an RDObject fails the cast here.
            Return _list.Item(index)
        End Get
    End Property

    Public ReadOnly Property Type() As RDType
        Get
            Return _type
        End Get
    End Property

    Public Sub Add(ByRef o As Object)
        _list.Add(o)
    End Sub

    Public Sub Remove(ByRef o As Object)
        ' Removes only the first element equal to o and does nothing when no element matches.
        _list.Remove(o)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub

    Public Sub Clear()
        _list.Clear()
    End Sub

    Public Function Contains(ByRef item As Object) As Boolean
        Return _list.Contains(item)
    End Function
End Class
