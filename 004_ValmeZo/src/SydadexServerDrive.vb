Imports Sydadex.Sql

<SDL("SYDADEX SERVER DRIVE")>
<Obsolete("BORRAR PRONTO")>
Public Class SydadexServerDrive

  ''' <summary>
  ''' Read only by SydadexServerDirectoryLocation.Initialize, which copies it into ServerUri.
  ''' </summary>
  Public Property Url As Uri



  Public Sub New()
  End Sub

  Public Sub New(url As Uri)
    Me.Url = url
  End Sub

  Public Function CreateDirectoryLocation(path As String) As IDirectoryLocation
    Return New SydadexServerDirectoryLocation With {.ServerUri = Url, .Path = path}
  End Function
End Class
