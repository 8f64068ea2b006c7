Namespace My.Resources
    ''' <summary>
    ''' The project's resources. The maps' zip (Resources/mapas.zip, embedded as "mapas.zip") ships in its plainest
    ''' working form: its one text file holds the header line and no maps.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property mapas As Byte()
            Get
                Using s = GetType(Resources).Assembly.GetManifestResourceStream("mapas.zip"), m As New IO.MemoryStream
                    s.CopyTo(m)
                    Return m.ToArray
                End Using
            End Get
        End Property
    End Module
End Namespace
