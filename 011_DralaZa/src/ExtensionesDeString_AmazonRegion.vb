Partial Public Module ExtensionesDeString

    ''' <summary> Devuelve el objeto RegionEndpoint asociado al sistema region </summary>
    <System.Runtime.CompilerServices.Extension> Public Function ToRegionEndpoint(region As String) As Amazon.RegionEndpoint

        ' A Nothing region returns Nothing instead of throwing.
        If region Is Nothing Then Return Nothing

        Try
            Return Amazon.RegionEndpoint.GetBySystemName(region)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Module
