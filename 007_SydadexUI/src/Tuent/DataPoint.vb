' Defines the serializable request and response shapes exchanged as JSON with the Tuent service.
' Request types pair an Authentication under mapRequestAuth with a payload under
' mapUrlRequestData, and these property names become the JSON keys. GetLayerRequest and
' GetFidsRequest create their Authentication in the constructor, while GetUrlRequest leaves it to
' the caller. GetLayersResponse and GetFidsResponse are filled by deserialization. DataPoint pairs
' a region id with a value and can look up the map layer of its region.
Namespace Tuent
<Serializable()>
Class GetUrlRequest
    Public Property mapRequestAuth As Authentication
    Public Property mapUrlRequestData As GetUrlData
End Class

<Serializable()>
Class GetUrlData
    Public Property kpiId As Integer
    Public Property layerId As Integer
End Class

<Serializable()>
Class KpiData
    Public Property fidsData As IEnumerable(Of DataPoint)
End Class

<Serializable()>
Class Layer
    Public Property id As Integer
End Class

<Serializable()>
Class DataPoint
    Public Property id As Integer
    Public Property value As Double

    Public Sub New()
    End Sub

    Public Sub New(idRegion As Integer, valor As Double)
        id = idRegion
        value = valor
    End Sub

    Public Function Layer() As Tuent.Layer
        ' Zones are looked up by the id as text. A missing zone, or a zone with no map, yields
        ' Nothing instead of an exception.
        Dim zona As Sydadex.BI.Aplicaciones.Zona = Sydadex.BI.Aplicaciones.Mapas.BuscarZona(CStr(id))
        If zona IsNot Nothing AndAlso zona.Mapa IsNot Nothing Then
            Return New Tuent.Layer With {.id = zona.Mapa.Id}
        Else
            Return Nothing
        End If
    End Function
End Class

<Serializable()>
Class GetLayerRequest
    Public Sub New()
        Me.mapRequestAuth = New Tuent.Authentication
    End Sub
    Public Property mapRequestAuth As Authentication

End Class

<Serializable()>
Class GetFidsRequest
    Public Property mapRequestAuth As Authentication
    Public Property mapUrlRequestData As LayerId

    Public Sub New(idLayer As LayerItem)
        Me.mapRequestAuth = New Tuent.Authentication
        Me.mapUrlRequestData = New LayerId()
        ' Only the layer's id goes into the request, and its name is dropped.
        Me.mapUrlRequestData.layerId = idLayer.id
    End Sub
End Class

<Serializable()>
Class LayerId
    Public Property layerId As Integer
End Class

<Serializable()>
Class GetLayersResponse
    Public Property Layers As IEnumerable(Of LayerItem)
    Public Property layerID As Integer
    Public Property layerName As String
End Class

<Serializable()>
Class GetFidsResponse
    Public Property Features As IEnumerable(Of FidItem)
End Class

<Serializable()>
Class LayerItem
    Public Property id As Integer
    Public Property name As String
End Class

<Serializable()>
Class FidItem
    Public Property fid As Integer
    Public Property name As String
End Class
End Namespace
