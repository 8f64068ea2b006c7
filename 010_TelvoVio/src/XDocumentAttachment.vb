' Supplies an action attachment from an in-memory XML document. The stream carries the document's
' text, and the engine context is not used.
Imports System.IO
Imports System.Xml.Linq
Imports Sydadex.Sql

Public Class XDocumentAttachment : Implements IActionAttachment

    Private ReadOnly XDocument As XDocument
    Private ReadOnly AttName As String

    ''' <summary>
    ''' The name is fixed at construction and reported unchanged by Name.
    ''' </summary>
    Public Sub New(doc As XDocument, name As String)
        XDocument = doc
        AttName = name
    End Sub

    Public Property Name As String
        Get
            Return AttName
        End Get
        Set(value As String)
            Throw New NotImplementedException()
        End Set
    End Property

    Public Function Stream(jobEngine As Common.EngineContext) As System.IO.Stream Implements IActionAttachment.Stream
        Return Me.XDocument.ToString.ToStream
    End Function

End Class
