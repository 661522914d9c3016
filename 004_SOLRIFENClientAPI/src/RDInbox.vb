' Wraps one workflow task from a user's inbox and exposes its XML values as properties. Most
' getters only read Props; WitrId instead reads the node's first child, and Status rewrites the
' value 0 as "Read". Two constructors exist: one takes a parent, the other a server. Only the
' server constructor sets _srv, which AddNewAttachment passes to each new RDDocument.
Imports System.Xml
<ComClass(RDInbox.ClassId, RDInbox.InterfaceId, RDInbox.EventsId)> _
Public Class RDInbox
    Inherits RDObject

    ''' <summary>
    ''' ComClass registers the class under these fixed GUIDs, so changing them breaks COM clients
    ''' registered against them.
    ''' </summary>
    Public Const ClassId As String = "9A158A90-42DF-43F3-A271-CCC4B1AF8092"
    Public Const InterfaceId As String = "00C8BE4B-1E55-4808-93B7-9812D3AC59F2"
    Public Const EventsId As String = "7AFAAC3B-3783-4216-BDFF-07C028ED5EE4"

    ''' <summary>
    ''' Set only by the constructor that takes a server; it stays Nothing when the parent
    ''' constructor is used.
    ''' </summary>
    Private _srv As RDServer

    Public ReadOnly Property WiId() As Long
        Get
            Return Props("wiId")
        End Get
    End Property

    Public ReadOnly Property WitId() As Long
        Get
            ' Same as the inherited Id, exposed under this name.
            Return Id
        End Get
    End Property

    Public ReadOnly Property WitrId() As Long
        Get
            ' The first child node must carry a witrId attribute, otherwise reading Value fails; a
            ' node without children gives 0.
            If Not Node.FirstChild Is Nothing Then
                Return CLng(Node.FirstChild.Attributes("witrId").Value)
            Else
                Return 0
            End If
        End Get
    End Property

    Public Property Subject() As String
        Get
            Return Props("subject")
        End Get
        Set(ByVal value As String)
            ' Changes the in-memory value read back by the getter above.
            Props("subject") = value
        End Set
    End Property

    Public ReadOnly Property StartDate() As String
        Get
            Return Props("startDate")
        End Get
    End Property

    Public ReadOnly Property ParentInstanceName() As String
        Get
            Return Props("parentInstanceName")
        End Get
    End Property

    Public ReadOnly Property InitiatorObjName() As String
        Get
            Return Props("initiatorObjName")
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            ' The status is compared with 0 as a number, so it must be numeric: "0" returns
            ' "Read", and "2" returns "2" unchanged.
            If Props("status") = 0 Then Return "Read"
            Return Props("status")
        End Get
    End Property

    Public ReadOnly Property TaskId() As Long
        Get
            Return Props("taskId")
        End Get
    End Property

    Public ReadOnly Property CompleteDate() As String
        Get
            Return Props("completeDate")
        End Get
    End Property

    Public ReadOnly Property StatusMsg() As String
        Get
            Return Props("statusMsg")
        End Get
    End Property

    Public ReadOnly Property PreviousId() As Long
        Get
            Return Props("previousId")
        End Get
    End Property

    Public ReadOnly Property Initiator() As Long
        Get
            Return Props("initiator")
        End Get
    End Property

    Public ReadOnly Property Label() As String
        Get
            Return Props("label")
        End Get
    End Property

    Public ReadOnly Property Responses() As String
        Get
            Return Props("responses")
        End Get
    End Property

    Public ReadOnly Property DeadLineOffset() As Long
        Get
            Return Props("deadLineOffset")
        End Get
    End Property

    Public ReadOnly Property Requirement() As Long
        Get
            Return Props("requirement")
        End Get
    End Property

    Public ReadOnly Property TriggerCount() As Long
        Get
            Return Props("triggerCount")
        End Get
    End Property

    Public ReadOnly Property IsSingleTask() As String
        Get
            Return Props("isSingleTask")
        End Get
    End Property

    Public ReadOnly Property PickUserId() As Long
        Get
            Return Props("pickUserId")
        End Get
    End Property

    Public ReadOnly Property EnableRecallNotification() As String
        Get
            Return Props("enableRecallNotification")
        End Get
    End Property

    Public ReadOnly Property DeadLineDate() As String
        Get
            Return Props("deadLineDate")
        End Get
    End Property

    Public ReadOnly Property cancelDate() As String
        Get
            Return Props("cancelDate")
        End Get
    End Property

    Public ReadOnly Property IsAutoPick() As String
        Get
            Return Props("isAutoPick")
        End Get
    End Property

    Public ReadOnly Property DelegationReturnMode() As String
        Get
            Return Props("delegationReturnMode")
        End Get
    End Property

    Public ReadOnly Property Round() As String
        Get
            Return Props("round")
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return Props("description")
        End Get
    End Property

    Public ReadOnly Property Priority() As Long
        Get
            Return Props("priority")
        End Get
    End Property

    Public ReadOnly Property InitiatorObjDesc() As String
        Get
            Return Props("initiatorObjDesc")
        End Get
    End Property

    Public ReadOnly Property LastActionDate() As String
        Get
            Return Props("lastActionDate")
        End Get
    End Property

    Public ReadOnly Property TemplateDocId() As String
        Get
            Return Props("templateDocId")
        End Get
    End Property

    Public ReadOnly Property TemplateDocName() As String
        Get
            Return Props("templateDocName")
        End Get
    End Property

    Public ReadOnly Property Index() As Long
        Get
            Return Props("index")
        End Get
    End Property

    Public ReadOnly Property TemplateDocPath() As Long
        Get
            Return Props("templateDocPath")
        End Get
    End Property

    Public ReadOnly Property LastActionObjDesc() As String
        Get
            Return Props("lastActionObjDesc")
        End Get
    End Property

    ''' <summary>
    ''' Leaves _srv unset, so AddNewAttachment on such an instance passes Nothing as the server.
    ''' </summary>
    Friend Sub New(ByRef node As System.Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub

    Public Function AddNewAttachment(ByVal name As String) As RDDocument
        ' The document is built with no XML node and this inbox as its parent, then named.
        Dim doc As New RDDocument(_srv, Nothing, Me)
        doc.Name = name
        Return doc
    End Function

    ''' <summary>
    ''' Has no parent object, but keeps the server for later calls such as AddNewAttachment.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As System.Xml.XmlNode)
        MyBase.New(node, Nothing)
        _srv = srv
    End Sub
End Class
