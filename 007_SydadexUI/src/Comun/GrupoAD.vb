' Adapts a directory entry (group, organizational unit or computer) to IArbolable so Arbol can
' show it. The entry is opened from the path in the constructor. Child nodes are listed lazily and
' cached in Nodos. UsuariosAD gives the user accounts belonging to the entry.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.DirectoryServices
Namespace Comun
Friend Class GrupoAD
    Implements IArbolable

#Region "Variables privadas"

    Private dirEntry As DirectoryEntry
    Private Nodos As List(Of IArbolable)

#End Region

#Region "Funciones públicas"

    Public Sub New(ByVal miPath As String)
        Path = miPath
        dirEntry = New DirectoryEntry(Path)
    End Sub

    ''' <summary>
    ''' Icon index by schema class; any class not listed shares index 0 with computers.
    ''' </summary>
    Public Function ImageIndex() As Integer Implements IArbolable.ImageIndex
        Select Case dirEntry.SchemaClassName.ToLower
            Case "computer"
                Return 0
            Case "organizationalunit"
                Return 1
            Case "group"
                Return 2
            Case Else
                Return 0
        End Select
    End Function

    Public Function Nodes() As IEnumerable(Of IArbolable) Implements IArbolable.Nodes
        ' The first call fills Nodos and later calls return the same list, so directory changes
        ' made after that call are not seen.
        If Nodos Is Nothing Then
            Nodos = New List(Of IArbolable)

            ' An entry named "Invitados" lists the groups and OUs of its parent container instead
            ' of its own children.
            If Nombre() = "Invitados" Then
                For Each DE As DirectoryEntry In dirEntry.Parent.Children
                    If DE.SchemaClassName.ToLower = "group" Or DE.SchemaClassName.ToLower = "organizationalunit" Then
                        Nodos.Add(New GrupoAD(DE.Path))
                    End If
                    ' Each child is disposed once its path is copied; the new GrupoAD opens its
                    ' own entry from that path.
                    DE.Dispose()
                Next
            Else
                For Each DE As DirectoryEntry In dirEntry.Children
                    If DE.SchemaClassName.ToLower = "group" Or DE.SchemaClassName.ToLower = "organizationalunit" Then
                        Nodos.Add(New GrupoAD(DE.Path))
                    End If
                    DE.Dispose()
                Next
            End If

        End If

        Return Nodos
    End Function

    Public Function Nombre() As String Implements IArbolable.Nombre
        Try
            Return dirEntry.Properties("name").Value
        Catch ex As exception
            ' If the name property cannot be read, the path serves as the display text.
            Return Path
        End Try
    End Function

    ''' <summary>
    ''' Groups are read through the ADSI Members call and OUs through their direct children. Only
    ''' entries whose class is "user" are kept, and the rest are disposed. Any other class, or one
    ''' that cannot be read, gives an empty list.
    ''' </summary>
    Public Function UsuariosAD() As IEnumerable(Of UsuarioAD)
        Dim usuarios As List(Of UsuarioAD) = New List(Of UsuarioAD)
        Dim schemaClassName As String
        Try
            schemaClassName = dirEntry.SchemaClassName.ToLower
        Catch ex As exception
            Return usuarios
        End Try

        If schemaClassName = "group" Then
            For Each objMember As Object In dirEntry.Invoke("Members")
                Dim DE As DirectoryEntry = New DirectoryEntry(objMember)
                If DE.SchemaClassName.ToLower = "user" Then
                    ' The entry is handed over without ownership, so UsuarioAD.Dispose leaves it
                    ' open.
                    usuarios.Add(New UsuarioAD(DE))
                Else
                    DE.Dispose()
                End If
            Next
        ElseIf schemaClassName = "organizationalunit" Then
            For Each DE As DirectoryEntry In dirEntry.Children
                If DE.SchemaClassName.ToLower = "user" Then
                    usuarios.Add(New UsuarioAD(DE))
                Else
                    DE.Dispose()
                End If
            Next
        End If

        Return usuarios
    End Function

#End Region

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
