' Builds an HTTP response for a request path within an engine context.
Imports System.Net.Http
Imports Sydadex.Sql

Public Interface IHttpResponseCreator
    Function GetResponse(path As PathString, engine As EngineContext) As HttpResponseMessage
End Interface
