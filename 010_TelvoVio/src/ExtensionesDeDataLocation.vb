' Reads a DataSet from a file location and writes text or bytes to one. A FileLocation is read
' through its file, and other locations are read as text. Text is written as UTF-8 with a byte
' order mark through WritePublicBytes, which writes to S3 locations as public and to all others
' plainly.
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeDataLocation

    <Extension>
    Public Function ReadDataset(location As IFileLocation, engine As EngineContext) As DataSet

        If TypeOf location Is FileLocation Then
            Dim asFile = CType(location, FileLocation).File
            Return asFile.ReadDataset()
        Else
            Dim text = location.ReadAllText()
            ' Text starting with "{" is treated as JSON and converted to XML so that a DataSet can
            ' be inferred; any other text is read as a stream, which can yield Nothing.
            If text.FirstCharacter = "{" Then
                Dim xml = text.ToJson.ToXML
                Return xml.InferDataset
            Else
                Return text.ToStream?.ReadDataset
            End If
        End If

    End Function

    <Extension>
    Public Sub WritePublicText(location As IFileLocation, text As String, engine As EngineContext)
        Dim asUtf8 = text.GetBytesUTF8WithBom
        location.WritePublicBytes(asUtf8, engine)
    End Sub

    <Extension>
    Public Sub WritePublicBytes(location As IFileLocation, bytes() As Byte, engine As EngineContext)

        If TypeOf location Is AmazonS3Location Then
            location.Cast(Of AmazonS3Location).WritePublicBytes(bytes)
        Else
            location.WriteBytes(bytes)
        End If

    End Sub

End Module
