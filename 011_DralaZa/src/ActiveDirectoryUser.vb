Imports System.DirectoryServices

''' <summary>
''' A user entry of the directory, as listed among a group's or an organizational unit's members.
''' </summary>
Public Class ActiveDirectoryUser
    Inherits ActiveDirectoryEntity

    ''' <summary>
    ''' The entry's "name" property, or its path when that can't be read, as for groups.
    ''' </summary>
    Public Overrides Property Name As String
        Get
            Try
                Return CType(DirEntry.Properties("name").Value, String)
            Catch ex As Exception
                Return Path
            End Try
        End Get
        Set(value As String)
            Throw New NotSupportedException()
        End Set
    End Property

    Public Sub New(de As DirectoryEntry)
        MyBase.New(de)
    End Sub

End Class
