Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Exposes the bytes produced by a GetAction run under the stored engine. ReadAllBytes is the
''' only member that returns a value.
''' </summary>
<SDL("API LOCATION")>
Public Class ApiLocation : Implements IFileLocation

    ''' <summary>
    ''' The action and engine are set only in the constructor and kept for the object's lifetime, so
    ''' every read pairs this same action with this same engine.
    ''' </summary>
    Private ReadOnly GetAction As GetAction
    Private ReadOnly Engine As Common.EngineContext

    ''' <summary>
    ''' Both arguments are stored as given with no null check, so a missing action or engine fails
    ''' only when ReadAllBytes runs, not when the object is built.
    ''' </summary>
    Public Sub New(action As GetAction, engine As Common.EngineContext)
        Me.GetAction = action
        Me.Engine = engine
    End Sub

    ''' <summary>
    ''' The stored action is run against the stored engine, and the bytes returned are whatever
    ''' GetBytes yields on its result when passed Nothing.
    ''' </summary>
    Public Function ReadAllBytes() As Byte() Implements IFileLocation.ReadAllBytes
        ' Every call runs the action again; nothing is cached.
        Return Me.GetAction.Get(Engine).GetBytes(Nothing)
    End Function

    Public ReadOnly Property FileName As String Implements IFileLocation.FileName
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public ReadOnly Property Localizator As String Implements ILocation.Localizator
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public ReadOnly Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public Sub WriteBytes(bytes() As Byte) Implements IFileLocation.WriteBytes
        Throw New NotImplementedException()
    End Sub

    Public Sub Delete() Implements IFileLocation.Delete
        Throw New NotImplementedException()
    End Sub

    Public Function Exists() As Boolean Implements IFileLocation.Exists
        Throw New NotImplementedException()
    End Function

    Public Function ParentDirectory() As Common.IDirectoryLocation Implements IFileLocation.ParentDirectory
        Throw New NotImplementedException()
    End Function

    Public Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
        Throw New NotImplementedException()
    End Sub

End Class
