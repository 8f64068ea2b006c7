' Adapts a FileInfo to the file-location interface and forwards reads, writes, deletion and
' existence checks to it. IsReadOnly is a stored flag that changes only when it is set or when
' UpdateReadOnlyState runs. When serialized, the object is written as its FileInfo.
Imports System.IO
Imports Sydadex.Sql

<SDL("FILE LOCATION", SerializationModes.Preserve)> _
Public Class FileLocation
	Implements IFileLocation
	Implements ICustomSerialize

	Public Property File As FileInfo
	Public ReadOnly Property FileName As String Implements IFileLocation.FileName
		Get
			' The null-conditional access means a location built without a file gives Nothing for
			' its name.
			Return File?.Name
		End Get
	End Property
	Public ReadOnly Property Localizator As String Implements IFileLocation.Localizator
		Get
			Return File.FullName
		End Get
	End Property
	Public Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly

	Public Sub New()
	End Sub

	Public Sub New(ByVal path As GenericPathString)
		File = path.ConvertTo(Of FileInfo)(Nothing)
	End Sub

	Public Sub New(ByVal file As FileInfo)
		Me.File = file
	End Sub

	Public Function ReadAllBytes() As Byte() Implements IFileLocation.ReadAllBytes
		Return File.ReadAllBytes()
    End Function


    Public Sub WriteBytes(ByVal bytes As Byte()) Implements IFileLocation.WriteBytes
		' The parent folder is created first, so a write to a new path has a directory to go into.
		File.ParentDirectory().CreateIfNotExists()
		File.WriteBytes(bytes)
    End Sub

    Public Sub Delete() Implements IFileLocation.Delete
		File.EliminarArchivoSinPreguntar()
    End Sub

    Public Function Exists() As Boolean Implements IFileLocation.Exists
		Return File.ExistsNow()
    End Function

    Public Function ParentDirectory() As IDirectoryLocation Implements IFileLocation.ParentDirectory
		Return File.Directory.ToLocation()
    End Function

    Public Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
		' A file that does not exist is recorded as writable.
		_IsReadOnly = File.ExistsNow() AndAlso File.IsReadOnly
	End Sub

	Public Function SerializeAs() As Object Implements ICustomSerialize.SerializeAs
		Return File
	End Function

End Class
