''' <summary>
''' Links a Detail-type index field to the index card named by its RelateCardId and creates new
''' detail items for it. The constructor refuses any other field type.
''' </summary>
Public Class RDDetailFieldController

    Friend _lookupId As Long
    Friend _itemId As Long
    Friend _f As RDIndexField
    Private _srv As RDServer
    Private _ic As RDIndexCard

    Public Function GetIndexCard() As RDIndexCard
        ' The card is loaded at most once; when RelateCardId is not numeric the method returns
        ' Nothing and tries again on the next call.
        If _ic Is Nothing Then
            Dim s As String = _f.RelateCardId
            If IsNumeric(s) Then
                _ic = _srv.GetIndexcardById(s)
            End If
        End If

        Return _ic
    End Function

    Friend Sub New(ByRef srv As RDServer, _
        ByVal lookupId As Long, _
        ByVal itemId As Long, _
        ByRef f As RDIndexField)

        ' Checking here means every controller holds a Detail field, so later methods need not
        ' check again.
        If f.IndexFieldType = RDIndexField.FieldType.Detail Then
            _srv = srv
            _lookupId = lookupId
            _itemId = itemId
            _f = f
        Else
            Throw New Exception("The index field is not a detail field!")
        End If
    End Sub


    Public Function CreateNewItem() As RDDetailItem
        Return New RDDetailItem(_srv, Nothing, Me)
    End Function

End Class
