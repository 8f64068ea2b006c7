''' <summary>
''' Holds raw image bytes; the parameterless constructor leaves Data unset.
''' </summary>
Public Class ImageBytes
    Implements IImageBytes
    Property Data As Byte() Implements IImageBytes.Data

    Sub New()

    End Sub

    Sub New(bytes As Byte())
        Me.Data = bytes
    End Sub

End Class
