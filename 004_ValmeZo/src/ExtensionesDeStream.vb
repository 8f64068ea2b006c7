' Converts streams into DataSets, strings, byte arrays and HTTP responses. InferDataset either
' infers a typed schema from the XML itself or loads a separate schema first and ignores any
' schema inside the data.
Imports System.Data
Imports System.IO
Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeStream
    <Extension()>
    Public Function InferDataset(xml As Stream, schema As FileInfo) As DataSet
        ' A null schema file leaves schemaStream as Nothing, which falls back to inference. Using
        ' accepts Nothing without error.
        Using schemaStream = schema?.ToStream()
            Return xml.InferDataset(schemaStream)
        End Using
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function InferDataset(xml As Stream, Optional schemaStream As Stream = Nothing) As DataSet
        Dim ds As New DataSet()
        If schemaStream Is Nothing Then
            ds.ReadXml(xml, XmlReadMode.InferTypedSchema)
        Else
            ds.ReadXmlSchema(schemaStream)
            ' The schema must be loaded before the data. IgnoreSchema then makes the data conform
            ' to it and skips any schema embedded in the XML.
            ds.ReadXml(xml, XmlReadMode.IgnoreSchema)
        End If

        Return ds
    End Function
    <Extension>
    Public Function ReadDataset(stream As Stream) As DataSet
        Dim ds As New DataSet
        ' ReadXml uses its default Auto mode here, unlike InferDataset.
        ds.ReadXml(stream)
        Return ds
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function GetString(stream As Stream) As String
        ' The caller's stream is disposed here, so it cannot be used after GetString.
        Using stream
            Using reader As New StreamReader(stream)
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function
    <Extension>
    Public Function ToByteArray(stream As Stream) As Byte()
        If TypeOf stream Is MemoryStream Then
            ' A MemoryStream returns its whole contents regardless of Position, while other
            ' streams are copied only from their current position to the end.
            Return stream.Cast(Of MemoryStream)().ToArray
        ElseIf stream IsNot Nothing Then
            Using memoryStream As New MemoryStream()
                stream.CopyTo(memoryStream)
                Return memoryStream.ToArray()
            End Using
        Else
            Return Nothing
        End If
    End Function
    <Extension>
    Public Function ToHttpResponseMessage(stream As Stream, contentType As MimeType) As HttpResponseMessage
        ' StreamContent disposes the stream when the response is disposed, so the caller should
        ' not dispose it separately.
        Dim content = New StreamContent(stream)
        content.SetContentType(contentType)
        Return New HttpResponseMessage() With {.Content = content}
    End Function

End Module
