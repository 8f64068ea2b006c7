' Supplies the images the framework shows: it resizes icons into bitmaps, passes through
' task-state images taken from the RecTareas resources, and rebuilds small bitmaps from base64
' strings. Every base64 path goes from string to byte array to MemoryStream to Bitmap, and the two
' functions taking a string wrap that path so bad input gives Nothing instead of an exception.
Imports System.Drawing

Namespace General
Public NotInheritable Class Graficos

    ''' <summary>
    ''' Builds a temporary Icon asking for a size-by-size image, so for size 16 the icon's 16x16
    ''' image is used if present and the closest one otherwise; ToBitmap copies it into a new
    ''' Bitmap, so the temporary icon can be disposed when the Using block ends.
    ''' </summary>
    Public Shared Function IcoToBitmap(Ico As Icon, size As Integer) As Bitmap
        Using tmp As New Icon(Ico, New Size(size, size))
            Return tmp.ToBitmap()
        End Using
    End Function

    Public Shared Function SydadexLogo() As Icon
        Return RecTareas.sydadex_plano
    End Function

    ''' <summary>
    ''' These four return the resource values typed as Object, so callers must cast them before
    ''' using them as images.
    ''' </summary>
    Public Shared Function IcoEnEjecucion() As Object
        Return RecTareas.EnEjecucion
    End Function
    Public Shared Function IcoEnEspera() As Object
        Return RecTareas.EnEspera
    End Function
    Public Shared Function IcoInterrumpido() As Object
        Return RecTareas.Interrumpido
    End Function
    Public Shared Function IcoFinalizado() As Object
        Return RecTareas.Finalizado
    End Function

    ''' <summary>
    ''' The embedded text is decoded on each call, so every call returns a new Bitmap owned by the
    ''' caller; the MemoryStream is left open because a Bitmap read from a stream needs that stream
    ''' for its lifetime.
    ''' </summary>
    Public Shared Function IcoOK16() As Bitmap
        Dim s = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAJBJREFUOE9jYBgFAxQC3gz/GUCYLIBXMz5TgXKCbZx4bAYq8NiqiV0BUE5iKg9+zXGnTP+nXrH8b7JQBqEQqFG0jeu/zEx+IvwMVBx0TO+/8x6V/yqThMEapCbz/pedy0eEZlhoAjWZbpT5r7RE8L/kHJ7/igsESdCMZIjMPP7/cnOJcTaueKQonslKHBRoAgDTG0M5cyJ4xQAAAABJRU5ErkJggg=="
        Return New Bitmap(New System.IO.MemoryStream(System.Convert.FromBase64String(s)))
    End Function

    Public Shared Function IcoError16() As Bitmap
        Dim s = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAp5JREFUOE91U11IFGEU/b5Z3dVcW4p+/Fu1FiX7F0XoJZCoMKgIKwKhhyChejMKo6dIMt3QRIoUKkVNKsN1mdVAQ/ChF6WCHoLwQYW0kl0jRWVmmdP5xlyytg8uM3O553zn3HtHijinTgpkJDuEx+UQsCDmlqPiqwFRDSHj1cdyCjjs9WC+4iCs2ivAvSpYN8/DrDiA2cKNCHkkalgTl6TRITF9eCfwvBkYfAmr8Rqil8pgnitBtLwQ0SM+LO1OxmiahJ/C1pCom6cPFQADXYi21sAs9cHwOWDkSDuWsgUimRJfcjRMbZMYJskaJUOZbqD1Fix/FYziDTDPFsPIT4SRJbDACOdqCJcX4XOeEx+8EqP8bk+VKyrU7XMnC4H712Hs8cA8XQR1rK4mzGdrmNkqMO+/aucmLh7FyBaBN1QSzNJwV6OVtiQN5oVSRE/tg0GpRp4LVlu9DVjsaMDPphv2e0TvwNsCN17Tiu4lAUmaXSToWZ8A63gBzP2pK34pOZIlsdDeYANtcP8zjOQmoj9NoI9gFSHaeJRCGy/cGqy962CyaYskmCXBJAt/NFbHCL53P0QoU0Nv+lqCFjcJWp0Cy7nSBn/zEpzjQOS353BfG2a6OFaeqc4m6L4kBGhBKdBp4UESCWrZxHFKDpNknA2bOlNiA8J6JwYpO5guMfnEb+feXz6Bnk0CQTY3wCbWre5DN6VMcL4fSTSW78KnyjIM7UhBgFaUbH27E+8qj2FgV6qtIMTbn3IrY8t0myoGuRxjbMwwSfTNAoGMFakqAsy9Ujk1AYJ7MjTUqhH+eeopJ0iSARb0UeIqePWpZNvgdA0NCf/5H+5QyWNuWC/9qWIlVYWaufKsZP9zc7w/S21YMzvcwjmrUan3WMP+AvwCbF3Iov36QuEAAAAASUVORK5CYII="
        Return New Bitmap(New System.IO.MemoryStream(System.Convert.FromBase64String(s)))
    End Function

    ''' <summary>
    ''' En lugar de devolver un exception, devuelve Nothing
    ''' </summary>
    Public Shared Function Bitmap(s As String) As Bitmap
        ' In Visual Basic, comparing with "" is also true for Nothing, so both return Nothing
        ' before any decoding is tried.
        If s = "" Then Return Nothing
        Try
            Return New Bitmap(New System.IO.MemoryStream(System.Convert.FromBase64String(s)))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function StringToBitmap(s As String) As Bitmap
        If s = "" Then Return Nothing
        Try
            Return New Bitmap(New System.IO.MemoryStream(System.Convert.FromBase64String(s)))
        Catch ex As Exception

            Return Nothing
        End Try
    End Function

End Class
End Namespace
