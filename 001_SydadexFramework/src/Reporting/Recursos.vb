' Reads resources compiled into an assembly's "<name>.g.resources" manifest resource, keyed by
' URI. RecursosDisponibles(asm) loads every entry into a dictionary. Recurso picks one entry by
' case-insensitive URI text, and the overload with two arguments yields the entries under a base
' folder. Each lookup reads the whole resource table again.
Namespace Reporting

Public Class Recursos
    Public Shared Function Read(readResourceStream As System.IO.Stream) As Byte()
        ' The buffer is sized from Length and filled by one Read call, whose return count is not
        ' checked.
        Dim all = New Byte(CInt(readResourceStream.Length) - 1) {}
        readResourceStream.Read(all, 0, all.Length)
        Return all
    End Function

    Public Shared Function ReadTextStream(ByVal s As System.IO.Stream) As String
        Dim reader As New System.IO.StreamReader(s, System.Text.Encoding.Default)
        Dim str As String = reader.ReadToEnd
        Return str
    End Function

    Public Shared Function RecursosDisponibles(asm As System.Reflection.Assembly) As Dictionary(Of Uri, System.IO.Stream)
        Dim nameAssembly = asm.GetName.Name
        Dim nameResource = String.Format("{0}.g.resources", nameAssembly)
        Dim resultado As New Dictionary(Of Uri, System.IO.Stream)

        Using stream = asm.GetManifestResourceStream(nameResource)
            Using reader As New System.Resources.ResourceReader(stream)

                Dim en As IDictionaryEnumerator = reader.GetEnumerator()
                While en.MoveNext()
                    ' Each value is cast to Stream, and Add throws if two keys are the same.
                    resultado.Add(New Uri(CStr(en.Key), UriKind.RelativeOrAbsolute), DirectCast(en.Value, System.IO.Stream))
                End While
            End Using
        End Using
        Return resultado
    End Function


    Public Shared Function Recurso(uri As Uri, asm As System.Reflection.Assembly) As System.IO.Stream
        Dim recursos As Dictionary(Of Uri, System.IO.Stream) = RecursosDisponibles(asm)
        For Each key In recursos.Keys
            If key.ToString.ToLowerInvariant.Equals(uri.ToString.ToLowerInvariant) Then Return recursos(key)
        Next
        ' Returns Nothing when no key matches, so callers get a null stream.
        Return Nothing
    End Function


    Public Shared Iterator Function RecursosDisponibles(base As Uri, asm As System.Reflection.Assembly) As IEnumerable(Of KeyValuePair(Of Uri, System.IO.Stream))


        Dim recursos As Dictionary(Of Uri, System.IO.Stream) = RecursosDisponibles(asm)
        For Each key In recursos.Keys
            ' The prefix is built by trimming any trailing slash and then adding one. So
            ' "resources/s/layouts" and "resources/s/layouts/" both match
            ' "resources/s/layouts/a.cshtml", but neither matches "resources/s/layoutsx/a.cshtml".
            If key.ToString.ToLowerInvariant.StartsWith(String.Concat(base.ToString.ToLowerInvariant.TrimEnd("/"c), "/")) Then
                Yield (New KeyValuePair(Of Uri, System.IO.Stream)(key, recursos(key)))
            End If
        Next

    End Function

End Class
End Namespace
