' Read-only view of an account schema node: each property looks up one key through the inherited
' Props and returns it either as text or implicitly converted to a number. RDAccount.GetSchema
' creates one per account and caches it, and nothing here writes back to the node.
Imports System.Xml

<ComClass(RDAccountSchema.ClassId, RDAccountSchema.InterfaceId, RDAccountSchema.EventsId)>
Public Class RDAccountSchema
    Inherits RDXmlObject

    Public Const ClassId As String = "BFCCE8CA-4B71-4D52-A448-F7053086C902"
    Public Const InterfaceId As String = "B0A0873D-1C5C-4008-A2DC-4606AA37015F"
    Public Const EventsId As String = "C1F924C3-547C-4864-8743-86B1D2756DE2"

    ''' <summary>
    ''' Friend, so only this assembly creates schemas; parent may be Nothing, which is what
    ''' GetSchema passes.
    ''' </summary>
    Friend Sub New(ByRef node As XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub

    ''' <summary>
    ''' name
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Return Props("name")
        End Get
    End Property

    ''' <summary>
    ''' defaultUsers
    ''' </summary>
    Public ReadOnly Property DefaultUsers As Integer
        Get
            ' Converted implicitly to Integer, so the value must be numeric: fractional text
            ' rounds half to even, so 2.5 gives 2, and non-numeric text throws
            ' InvalidCastException.
            Return Props("defaultUsers")
        End Get
    End Property

    ''' <summary>
    ''' addUserRate
    ''' </summary>
    Public ReadOnly Property AddUserRate As Decimal
        Get
            ' Decimal conversion of text follows the current culture's decimal separator.
            Return Props("addUserRate")
        End Get
    End Property

    ''' <summary>
    ''' addUserLimit
    ''' </summary>
    Public ReadOnly Property AddUserLimit As Integer
        Get
            ' Read as a number only; nothing here compares it with DefaultUsers or with an
            ' account's PurchasedUsers.
            Return Props("addUserLimit")
        End Get
    End Property

    ''' <summary>
    ''' defaultStoragePlan
    ''' </summary>
    Public ReadOnly Property DefaultStoragePlan As Long
        Get
            ' The Long conversion follows the same numeric rules as the Integer properties.
            Return Props("defaultStoragePlan")
        End Get
    End Property

    ''' <summary>
    ''' plansType
    ''' </summary>
    Public ReadOnly Property PlansType As Integer
        Get
            Return Props("plansType")
        End Get
    End Property

    ''' <summary>
    ''' fileSizeLimit
    ''' </summary>
    Public ReadOnly Property FileSizeLimit As Integer
        Get
            ' A value beyond the Integer range makes the conversion throw an OverflowException.
            Return Props("fileSizeLimit")
        End Get
    End Property

    ''' <summary>
    ''' isRecycleBin
    ''' </summary>
    Public ReadOnly Property IsRecycleBin As String
        Get
            ' The Is* flags come back as raw text, not Boolean, so callers must compare the string
            ' themselves.
            Return Props("isRecycleBin")
        End Get
    End Property

    ''' <summary>
    ''' isAuditLog
    ''' </summary>
    Public ReadOnly Property IsAuditLog As String
        Get
            Return Props("isAuditLog")
        End Get
    End Property

    ''' <summary>
    ''' isVersion
    ''' </summary>
    Public ReadOnly Property IsVersion As String
        Get
            Return Props("isVersion")
        End Get
    End Property

    ''' <summary>
    ''' isPermission
    ''' </summary>
    Public ReadOnly Property IsPermission As String
        Get
            Return Props("isPermission")
        End Get
    End Property

    ''' <summary>
    ''' isShareDoc
    ''' </summary>
    Public ReadOnly Property IsShareDoc As String
        Get
            Return Props("isShareDoc")
        End Get
    End Property

    ''' <summary>
    ''' isShareFolder
    ''' </summary>
    Public ReadOnly Property IsShareFolder As String
        Get
            Return Props("isShareFolder")
        End Get
    End Property

    ''' <summary>
    ''' isShareWithExpiry
    ''' </summary>
    Public ReadOnly Property IsShareWithExpiry As String
        Get
            Return Props("isShareWithExpiry")
        End Get
    End Property

    ''' <summary>
    ''' isShareWithAccess
    ''' </summary>
    Public ReadOnly Property IsShareWithAccess As String
        Get
            Return Props("isShareWithAccess")
        End Get
    End Property

    ''' <summary>
    ''' isIndexcard
    ''' </summary>
    Public ReadOnly Property IsIndexcard As String
        Get
            Return Props("isIndexcard")
        End Get
    End Property

    ''' <summary>
    ''' planRate
    ''' </summary>
    Public ReadOnly Property PlanRate As String
        Get
            ' Unlike AddUserRate, the plan rate is passed through as unconverted text.
            Return Props("planRate")
        End Get
    End Property
End Class
