''' <summary>
''' Wraps one task of a workflow instance as a read-only object whose values come from named entries
''' in the XML it was built from. The getters other than Recipient pass a fixed key such as "taskId"
''' to the inherited Props lookup and convert the result to the declared type, so each key must
''' match the attribute name exactly. The constructor only hands the node and parent to the base
''' class, and nothing is cached, so every read goes back to Props. A second class in the file
''' exposes the per-recipient data of a task in the same way.
''' </summary>
<Microsoft.VisualBasic.ComClass("CC761C6E-CF1A-45D2-9736-B254601CC3FA", "81F7CF5D-DCDE-471C-80CB-772CEBB88FB6", "0E4F1EFE-9585-464B-BFDE-25A87B7C181E")> _
Public Class RDWFInstanceTask
    Inherits RDObject


#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "CC761C6E-CF1A-45D2-9736-B254601CC3FA"
    Public Const InterfaceId As String = "81F7CF5D-DCDE-471C-80CB-772CEBB88FB6"
    Public Const EventsId As String = "0E4F1EFE-9585-464B-BFDE-25A87B7C181E"
#End Region

    Public ReadOnly Property WitId() As Long
        Get
            Return Props("witId")
        End Get
    End Property

    Public ReadOnly Property WiId() As Long
        Get
            Return Props("wiId")
        End Get
    End Property

    Public ReadOnly Property TaskId() As Long
        Get
            Return Props("taskId")
        End Get
    End Property

    Public ReadOnly Property StartDate() As Date
        Get
            Return Props("startDate")
        End Get
    End Property

    Public ReadOnly Property CompleteDate() As Date
        Get
            Return Props("completeDate")
        End Get
    End Property

    Public ReadOnly Property Status() As Integer
        Get
            Return Props("status")
        End Get
    End Property

    Public ReadOnly Property StatusMsg() As String
        Get
            Return Props("statusMsg")
        End Get
    End Property

    Public ReadOnly Property Subject() As String
        Get
            Return Props("subject")
        End Get
    End Property

    ''' <summary>
    ''' Unlike the numeric ids above, this is returned as a String, so the stored value is not
    ''' converted to a number.
    ''' </summary>
    Public ReadOnly Property PreviousId() As String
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

    Public ReadOnly Property Index() As Integer
        Get
            Return Props("index")
        End Get
    End Property

    Private _recipient As ArrayList
    Public ReadOnly Property Recipient() As ArrayList
        Get
            Return _recipient
        End Get
    End Property

    ''' <summary>
    ''' Friend, so instances are created only inside this assembly, from an XML node and a parent
    ''' object that are both passed straight to the base class.
    ''' </summary>
    Friend Sub New(ByRef node As Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class

''' <summary>
''' Read-only view of one recipient's entry on a task: user id, result, response date, status and
''' comments, each read through Props by key like the task properties above. Its constructor is also
''' Friend, so client code only receives instances built inside this assembly.
''' </summary>
Public Class RDWFInstanceTaskRecipient
    Inherits RDObject

    Public ReadOnly Property WitrId() As Long
        Get
            Return Props("witrId")
        End Get
    End Property

    Public ReadOnly Property UserId() As Long
        Get
            Return Props("userId")
        End Get
    End Property

    Public ReadOnly Property Result() As String
        Get
            Return Props("result")
        End Get
    End Property

    Public ReadOnly Property ResponseDate() As Date
        Get
            Return Props("responseDate")
        End Get
    End Property

    ''' <summary>
    ''' Recipient-level status, read from the "rstatus" key and kept apart from the task-level
    ''' "status" key.
    ''' </summary>
    Public ReadOnly Property Rstatus() As Integer
        Get
            Return Props("rstatus")
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return Props("comments")
        End Get
    End Property

    Friend Sub New(ByRef node As Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
