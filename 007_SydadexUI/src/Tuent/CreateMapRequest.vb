Namespace Tuent
''' <summary>Petición createUserKpiMap: la autenticación y los valores de cada región del mapa.</summary>
<Serializable()>
Class CreateMapRequest
    Public Property mapRequestAuth As Authentication
    Public Property kpiData As KpiData

    Public Sub New(ByVal data As IEnumerable(Of DataPoint))
        Me.mapRequestAuth = New Tuent.Authentication
        Me.kpiData = New KpiData With {.fidsData = data}
    End Sub
End Class
End Namespace
