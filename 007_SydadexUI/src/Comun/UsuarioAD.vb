' Wraps a directory user entry and exposes its account name, display name and a logon name
' qualified with the current Windows user's domain. The instance owns the entry, and disposes it,
' only when it opened the entry from a path.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.DirectoryServices
Imports System.Security.Principal

Namespace Comun
Friend Class UsuarioAD
    Implements IDisposable

#Region "Variables privadas"

    Private dirEntry As DirectoryEntry
    Private dirEntryPropio As Boolean

#End Region

#Region "Funciones públicas"

    Public Function EsGrupo() As Boolean
        ' True for any class other than "user", not only groups.
        Return dirEntry.SchemaClassName.ToLower <> "user"
    End Function

    Public Function UsuarioLogOn() As String
        Dim miUsuarioLogeado As String = WindowsIdentity.GetCurrent.Name.Split("\"c).GetValue(0)
        Return miUsuarioLogeado & "\" & Usuario
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the entry created from a path belongs to this instance.
        If dirEntryPropio AndAlso dirEntry IsNot Nothing Then
            dirEntry.Dispose()
        End If
    End Sub

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Wraps an entry opened elsewhere; dirEntryPropio stays False, so whoever created the entry
    ''' decides when it is closed.
    ''' </summary>
    Friend Sub New(ByVal de As DirectoryEntry)
        dirEntry = de
        Path = de.Path
    End Sub

    Public Sub New(ByVal miPath As String)
        Path = miPath
        dirEntry = New DirectoryEntry(Path)
        dirEntryPropio = True
    End Sub

#End Region

    Public ReadOnly Property Usuario() As String
        Get
            Dim nombreUsuario As String = dirEntry.Properties("sAMAccountName").Value
            ' VB treats Nothing as equal to "", so a missing sAMAccountName also falls back to the
            ' entry's own Name.
            If nombreUsuario = "" Then
                nombreUsuario = dirEntry.Name
            End If
            Return nombreUsuario
        End Get
    End Property

    Public ReadOnly Property Nombre() As String
        Get
            Dim nombreCompleto As String = dirEntry.Properties("FullName").Value
            ' Same fallback: a missing or empty FullName gives the name property.
            If nombreCompleto = "" Then
                nombreCompleto = dirEntry.Properties("name").Value
            End If
            Return nombreCompleto
        End Get
    End Property

    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
        End Set
    End Property

    Dim _Path As String
End Class
End Namespace
