' Supplies an action attachment backed by a local file. When EsSql holds, the file is expected to
' contain an ExcelAction, and its generated stream is returned. Otherwise the raw file contents
' are returned.
Imports ValmeZo
Imports Sydadex.Sql

Public Class FileAttachment : Implements IActionAttachment

    Private ReadOnly File As IO.FileInfo

    Public Sub New(file As IO.FileInfo)
        Me.File = file
    End Sub

    Public Property Name As String
        Get
            Return Me.File.NameWithoutExtension
        End Get
        Set(value As String)
            Throw New NotImplementedException()
        End Set
    End Property

    Public Function Stream(jobEngine As Common.EngineContext) As IO.Stream Implements IActionAttachment.Stream
        If Me.File.EsSql Then
            ' Only ExcelAction content is accepted here. Any other content of this kind fails with
            ' UnknownFileContent instead of being sent as raw bytes.
            If Me.File.IsEngineAction(Of ExcelAction) Then
                Dim action = Me.File.SydadexDeserialize(Of ExcelAction)
                Return action.Stream(jobEngine)
            Else
                Throw New SydadexException(Language.Literals.UnknownFileContent)
            End If
        Else
            Return Me.File.ToStream
        End If
    End Function

End Class
