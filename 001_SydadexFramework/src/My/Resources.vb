Namespace My.Resources
    ''' <summary>
    ''' The project's resources. RepoDemo (the demo repository: a dsBingo, zipped and encrypted, as
    ''' Base64 text) is read from the embedded file Resources/RepoDemo.txt.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property RepoDemo As Byte()
            Get
                Using s = GetType(Resources).Assembly.GetManifestResourceStream("Sydadex.Framework.RepoDemo.txt")
                    If s Is Nothing Then Return Nothing
                    Using ms As New IO.MemoryStream()
                        s.CopyTo(ms)
                        Return ms.ToArray()
                    End Using
                End Using
            End Get
        End Property

    End Module
End Namespace
