Imports System.Runtime.InteropServices

''' <summary>
''' ComClass with these fixed ClassId, InterfaceId and EventsId values exposes the type to COM;
''' changing a GUID changes the identity that COM clients are registered against.
''' </summary>
<ComClass(RDAccess.ClassId, RDAccess.InterfaceId, RDAccess.EventsId)> _
Public Class RDAccess

#Region "COM GUIDs"
    Public Const ClassId As String = "67606CBE-5675-44b3-8811-0CFAB364A02A"
    Public Const InterfaceId As String = "46982FE8-F292-42c7-8BAF-979FD85CFF74"
    Public Const EventsId As String = "139B0EC4-F711-43a1-A55C-C57C3ECC10AC"
#End Region

    ''' <summary>
    ''' Bit n of this code holds the DocumentSecurity right whose enum value is n.
    ''' </summary>
    Private _accessCode As ULong

    ''' <summary>
    ''' Read-only view of the code; individual rights are changed through IsAccess.
    ''' </summary>
    Public ReadOnly Property AccessCode As Long
        Get
            Return _accessCode
        End Get
    End Property

    ''' <summary>
    ''' Values are bit positions, not masks, so Print = 3 stands for bit value 8; View and Check_out
    ''' are aliases of Read and Write and test the same bits 0 and 1.
    ''' </summary>
    Public Enum DocumentSecurity
        Read = 0                    'Read
        Write = 1                   'Write
        Delete = 2                  'Delete 
        Print = 3                   'Print
        Export = 4                  'Export
        Manage = 5
        FolderWrite = 6             'FolderWrite 
        FolderDelete = 7            'FolderDelete
        Index = 8                   'Index
        CreateDoc = 9               'CreateDoc
        Share = 10
        ExportForm = 11
        StartWorkflow = 12          'StartWorkflow
        TerminateWorkflow = 13      'TerminateWorkflow
        ViewWorkflowHistory = 14    'ViewWorkflowHistory
        ViewObjectHistory = 15      'ViewObjectHistory
        ViewVersionHistory = 16     'ViewVersionHistory
        PurgeVersion = 17           'PurgeVersion
        RestoreVersion = 18         'RestoreVersion
        Trustee = 19                'Trustee
        Subscription = 20           'Subscription
        PublishDocument = 21        'PublishDocument
        DeleteOwn = 22
        View = Read                 'the right to open a document
        Check_out = Write           'the right to check a document out
    End Enum


    Public Sub New(accessCode As ULong)
        _accessCode = accessCode
    End Sub
    ''' <summary>
    ''' With access code 5 (binary 101), Read and Delete read True and Write reads False; setting
    ''' Write to True turns the code into 7. Changes affect only this object's stored code.
    ''' </summary>
    Public Property IsAccess(ByVal s As DocumentSecurity) As Boolean
        Get
            Return (IsBitSet(_accessCode, (s)))
        End Get
        Set(ByVal value As Boolean)
            If value Then
                AddBit(_accessCode, s)
            Else
                ClearBit(_accessCode, s)
            End If
        End Set
    End Property

    Private Sub ClearBit(ByRef data As UInteger, ByVal bit As Byte)
        ' 2 ^ bit is computed as a Double and then converted, which is exact for the bit positions
        ' 0 to 22 that the enum uses.
        Dim IVpow As UInteger = 2 ^ bit
        data = ((data And Not IVpow))
    End Sub
    Private Sub AddBit(ByRef data As UInteger, ByVal bit As Byte)
        Dim IVpow As UInteger = 2 ^ bit
        data = ((data Or IVpow))
    End Sub

    Private Function IsBitSet(ByRef data As UInteger, ByVal bit As Byte) As Boolean
        Dim IVpow As UInteger = 2 ^ bit
        ' Comparing against the mask rather than against zero is equivalent here, because the mask
        ' has a single bit set.
        Return ((data And IVpow) = IVpow)
    End Function
End Class
