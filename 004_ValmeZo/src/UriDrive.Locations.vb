''' <summary>
''' A web address read over HTTP: its files can be read, one address at a time, but not written
''' or listed.
''' </summary>
Partial Public Class UriDrive

    Public ReadOnly Property Icon16 As Images16 Implements IDrive.Icon16
        Get
            Return Images16.Link
        End Get
    End Property

    Public ReadOnly Property Icon32 As Images32 Implements IDrive.Icon32
        Get
            Return Images32.Server
        End Get
    End Property

    Public Function CreateFileLocation(path As String) As IFileLocation Implements IDrive.CreateFileLocation
        Throw New NotSupportedException(Uri?.ToString)
    End Function

    Public Function CreateDirectoryLocation(path As String) As IDirectoryLocation Implements IDrive.CreateDirectoryLocation
        Throw New NotSupportedException(Uri?.ToString)
    End Function

    ''' <summary>
    ''' The address of the location relative to this drive's Uri.
    ''' </summary>
    Public Function FilePathFromLocation(location As ILocation) As String Implements IDrive.FilePathFromLocation
        Return Uri.MakeRelativeUri(New Uri(location.Localizator)).ToString
    End Function

    Public Function GetFiles() As IEnumerable(Of IFileLocation) Implements IDrive.GetFiles
        Throw New NotSupportedException(Uri?.ToString)
    End Function
End Class
