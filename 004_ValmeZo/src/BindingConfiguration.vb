' Describes one binding: a directory location, a host pattern that defaults to "*", the
' authentication settings and an enabled flag. Properties reads the binding properties from the
' location and returns Nothing when no location is set. ActiveCatalogsLocation falls back to
' Location when CatalogsLocation is unset.
Imports System.IO
Imports Sydadex.Sql

<SDL("BINDING CONFIGURATION")>
Public Class BindingConfiguration

    Public Property Location As IDirectoryLocation
    Public Property Host As HostString = "*"
    Public Property AuthenticationMode As SydadexAuthenticationMode
    Public Property AllowAnonymousAccess As Boolean
    Public Property IsEnabled As Boolean = True

    <NoSerialize> Public ReadOnly Property Properties As IBindingProperties
        Get
            ' Copying to a local means the null check and the use read the same value.
            Dim localLocation = Location
            If localLocation Is Nothing Then Return Nothing
            Return localLocation.BindingProperties
        End Get
    End Property

    <NoSerialize> Public ReadOnly Property ActiveCatalogsLocation As IDirectoryLocation
        Get
            Return CatalogsLocation _
             .IfIsNull(Location)
        End Get
    End Property

    <DontSerializeEmpty> Public Property CatalogsLocation As IDirectoryLocation

    Public Sub New()

    End Sub
    <JustForTestingProposes>
    Public Sub New(dir As DirectoryInfo)
        Location = New DirectoryLocation(dir)
    End Sub

End Class
