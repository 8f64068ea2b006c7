Imports Sydadex.Sql

<SDL("SYDADEX SERVER DRIVE")>
<Obsolete("BORRAR PRONTO")>
Public Class SydadexServerDrive

  ''' <summary>
  ''' Read only by SydadexServerDirectoryLocation.Initialize, which copies it into ServerUri.
  ''' </summary>
  Public Property Url As Uri


End Class
