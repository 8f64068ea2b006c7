' Reads the key of every entry in the assembly's embedded "LanneRex.g.resources" set, then forms a
' base file name and a pack URI for each key.
Imports System.Resources

Public Module Images

    Public Sub getFolderStructure()
        'Obtener la direccion de la folder no sirve
        Dim file As String = "LanneRex.g.resources"
        Dim contents As String()
        Using resourceReader As New ResourceReader(GetType(Images).Assembly.GetManifestResourceStream(file))
            ' Keys are copied into an array before the reader, and with it the manifest stream, is
            ' disposed.
            contents = (From entry In resourceReader.Cast(Of Global.System.Collections.DictionaryEntry)()
                        Select CType(entry.Key, String)).ToArray()
        End Using

        For Each item In contents
            Dim filename = IO.Path.GetFileNameWithoutExtension(item)
            Dim uriString = "pack://application:,,,/LanneRex;component/" & item

        Next
    End Sub

End Module
