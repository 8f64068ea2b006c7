' Calls the Tuent web service by posting a JSON-serialized request object to an endpoint named for
' each operation. CreateMap, GetLayers and GetFids each build their request object and pass it to
' CallService. GetLayers and GetFids deserialize the reply JSON into response objects, while
' CreateMap expects the reply to be a bare absolute URI. Each call creates a new serializer and
' WebClient, so the calls share no state.
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization

Namespace Tuent
Friend Class Request

    Public Shared Function CreateMap(ByVal data As IEnumerable(Of Tuent.DataPoint)) As Uri
        Dim req As New Tuent.CreateMapRequest(data)
        Dim resp As String = CallService("createUserKpiMap", req)
        ' A reply that is not an absolute URI, such as an error message, raises a FormatException
        ' that carries the raw reply text.
        If Uri.IsWellFormedUriString(resp, UriKind.Absolute) Then
            Return New Uri(resp)
        Else
            Dim bufferError As New StringBuilder
            bufferError.AppendLine("Respuesta del servicio Tuent no conocida al obtener URI:")
            bufferError.AppendLine()
            bufferError.AppendLine(resp)
            Throw New FormatException(bufferError.ToString)
        End If
    End Function

    Public Shared Function GetLayers() As IEnumerable(Of Tuent.LayerItem)
        Dim respString As String = CallService("getLayers", New Tuent.GetLayerRequest)
        Dim ser = Serializer()
        Dim getLayerResponse = ser.Deserialize(Of Tuent.GetLayersResponse)(respString)
        ' If the reply JSON has no Layers member, the deserialized property stays Nothing.
        Return getLayerResponse.Layers
    End Function

    Public Shared Function GetFids(ByVal LayerItem As Tuent.LayerItem) As IEnumerable(Of Tuent.FidItem)
        Dim respString As String = CallService("getLayerFids", New Tuent.GetFidsRequest(LayerItem))
        Dim ser = Serializer()
        Dim fidsResponse = ser.Deserialize(Of Tuent.GetFidsResponse)(respString)
        Return fidsResponse.Features
    End Function

    Private Shared Function Serializer() As JavaScriptSerializer
        Return New JavaScriptSerializer
    End Function

    Private Shared Function CallService(ByVal serviceName As String, ByVal req As Object) As String
        Dim url As String = "https://api.tuent.com/apituent/{0}.do?client=CLIENT_ID"

        Dim ser = Serializer()
        Dim Jsondata As String = ser.Serialize(req)

        ' The operation name fills the {0} slot, so "getLayers" becomes the getLayers.do path
        ' segment.
        Dim uriServicio = String.Format(url, serviceName)
        Dim URI As New Uri(uriServicio)

        Dim resp As String
        Using client As New WebClient()
            client.Headers.Add("Content-Type", "application/json")

            Dim rawData As Byte() = System.Text.Encoding.UTF8.GetBytes(Jsondata)
            ' UploadData sends a POST by default, and both the request body and the reply are
            ' handled as UTF-8.
            Dim rawResp = client.UploadData(URI, rawData)
            resp = Encoding.UTF8.GetString(rawResp)
        End Using
        Return resp
    End Function

End Class
End Namespace
