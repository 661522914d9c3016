' A folder subclass for projects; it only passes construction through to RDFolder.
Imports System.Xml

Public Class RDPMProject
    Inherits RDFolder
    Public Sub New( _
        ByRef srv As RDServer, _
        ByRef node As XmlNode, _
        ByRef parent As RDFolder)

        MyBase.New(srv, node, parent)
        _srv = srv
    End Sub

End Class
