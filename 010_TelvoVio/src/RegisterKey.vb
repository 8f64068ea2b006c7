Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Subclasses declare shared properties whose getters call GetValue and whose setters call
''' SetValue; the RegistryAttribute on T supplies the hive and key path and is read by reflection on
''' every access.
''' </summary>
Public MustInherit Class RegisterKey(Of T)
    ''' <summary>
    ''' Reads through OpenBase use the 64-bit view, so a 32-bit process sees the same keys as a
    ''' 64-bit one instead of the redirected ones.
    ''' </summary>
    Private Const View = RegistryView.Registry64
    Public Shared ReadOnly Property Seed As New StringGuid

#Region "Key"

    ''' <summary>
    ''' Opens read-only and returns Nothing when the subkey does not exist.
    ''' </summary>
    Private Shared Function OpenKey() As RegistryKey
        Return OpenBase.OpenSubKey(Key)
    End Function

    Private Shared Function OpenBase() As RegistryKey
        Return RegistryKey.OpenBaseKey(Hive, View)
    End Function

    Public Shared Sub CreateIfNotExists()
        If Not Exists Then
            OpenBase.CreateSubKey(Key)
        End If
    End Sub


    ''' <summary>
    ''' Identify if KeyRegister exit on device
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property Exists As Boolean
        Get
            ' Any exception while opening, such as denied access, counts as the key not existing.
            Try
                Using registeredOptions As RegistryKey = OpenKey()
                    Return registeredOptions IsNot Nothing
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Delete KeyRegister from device
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Delete()
        ' DeleteSubKey throws if the key is missing or still has subkeys.
        OpenBase.DeleteSubKey(Key)
    End Sub

    Private Shared ReadOnly Property RegistryAttribute As RegistryAttribute
        Get
            Return GetType(T).GetAttribute(Of RegistryAttribute)
        End Get
    End Property
    Private Shared ReadOnly Property Hive As RegistryHive
        Get
            Return RegistryAttribute.Hive
        End Get
    End Property
    Private Shared ReadOnly Property Key As String
        Get
            Return RegistryAttribute.Key
        End Get
    End Property
    Private Shared ReadOnly Property FullKey As String
        Get
            ' Only LocalMachine and CurrentUser map to a full path, so SetValue on any other hive
            ' throws NotImplementedException.
            If Hive = RegistryHive.LocalMachine Then
                Return String.Format("HKEY_LOCAL_MACHINE\{0}", Key)
            ElseIf Hive = RegistryHive.CurrentUser Then
                Return String.Format("HKEY_CURRENT_USER\{0}", Key)
            Else
                Throw New NotImplementedException
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the key or the named value is absent; non-string registry values come
    ''' back through ToString.
    ''' </summary>
    Public Shared Function GetStringValue(ByVal name As String) As String
        If Exists Then
            Using registeredKey As RegistryKey = OpenKey()
                Return registeredKey?.GetValue(name)?.ToString
            End Using
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Value"
    ''' <summary>
    ''' Get JSON Defined on Registry
    ''' Hay 4 tipos de variables:
    ''' string 
    ''' Directory 
    ''' File
    ''' serializable
    ''' </summary>
    ''' <param name="name"></param>
    ''' <returns></returns>
    Protected Shared Function GetValue(<CallerMemberName> Optional ByVal name As String = Nothing) As Object
        Dim value = GetStringValue(name)

        ' The property with this name on T decides the conversion: a String property returns the
        ' raw text, while other types are deserialized from it.
        Dim type = GetType(T).GetPropertyByName(name).PropertyType
        If type Is GetType(String) Then
            Return value
        ElseIf type Is GetType(DirectoryInfo) Then
            Return value.TryToDirectoryInfo
        ElseIf type Is GetType(FileInfo) Then
            Return value.TryToFileInfo
        Else
            Return value.TrySydadexDeserializeOf(type)
        End If
    End Function

    Protected Shared Sub SetValue(ByVal value As Object, <CallerMemberName> Optional ByVal name As String = Nothing)
        Dim jsonValue As String
        ' Nothing is written as an empty string, and files or directories as their full path.
        If value Is Nothing Then
            jsonValue = String.Empty
        ElseIf TypeOf value Is String Then
            jsonValue = value
        ElseIf TypeOf value Is FileSystemInfo Then
            jsonValue = CType(value, FileSystemInfo).FullName
        Else
            jsonValue = Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(value).EmptyIfNull
        End If

        ' Registry.SetValue creates the key if it is missing, but it writes through the process's
        ' default view.
        Registry.SetValue(FullKey, name, jsonValue, RegistryValueKind.String)
        ' Reading back through the 64-bit view catches a redirected write, e.g. from a 32-bit
        ' process under LocalMachine\SOFTWARE, and repeats the write on the 64-bit key if that key
        ' exists.
        If GetStringValue(name) <> jsonValue Then
            Using registeredKey As RegistryKey = OpenBase.OpenSubKey(Key, True)
                registeredKey?.SetValue(name, jsonValue)
            End Using
        End If
        ' Seed is changed after every write, whether or not the value differed.
        Seed.Change()
    End Sub

#End Region

End Class
