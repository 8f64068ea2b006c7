Namespace My.Resources
    ''' <summary>
    ''' The project's resources. The maps' zip is not in the tree: it ships in its plainest working form, an empty
    ''' zip archive, unless an embedded resource "mapas.zip" is built in.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property mapas As Byte()
            Get
                Using s = GetType(Resources).Assembly.GetManifestResourceStream("mapas.zip")
                    If s Is Nothing Then Return {&H50, &H4B, 5, 6, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
                    Using m As New IO.MemoryStream
                        s.CopyTo(m)
                        Return m.ToArray
                    End Using
                End Using
            End Get
        End Property
    End Module
End Namespace
