' Loads a DataSet from any IFileLocation and writes text or bytes to one, choosing the path by the
' location's concrete type: a FileLocation uses the FileInfo reader, other locations are read as
' text, and Amazon S3 locations get a public write.
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeFileLocation

    <Extension()>
    Public Function ReadDataset(location As IFileLocation, engine As EngineContext) As DataSet

        If TypeOf location Is FileLocation Then

            Return CType(location, FileLocation).File.ReadDataset()

        Else

            Dim text = location.ReadAllText()

            ' Text starting with "{" is taken as JSON, turned into XML and given an inferred
            ' schema; other text is read as DataSet XML, and a Nothing stream gives Nothing.
            If text.FirstCharacter() = "{" Then

                Return text.ToJson().ToXML().InferDataset()

            Else

                Return text.ToStream()?.ReadDataset()

            End If

        End If

    End Function

    <Extension()>
    Public Sub WritePublicText(location As IFileLocation, text As String, engine As EngineContext)
        ' Text is stored as UTF-8 with a byte order mark.
        Dim bytes = text.GetBytesUTF8WithBom()
        location.WritePublicBytes(bytes, engine)
    End Sub

    <Extension()>
    Public Sub WritePublicBytes(location As IFileLocation, bytes As Byte(), engine As EngineContext)

        If TypeOf location Is AmazonS3FileLocation Then

            location.Cast(Of AmazonS3FileLocation)().WritePublicBytes(bytes)

        Else

            location.WriteBytes(bytes)

        End If

    End Sub

End Module
