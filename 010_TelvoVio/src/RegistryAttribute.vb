Imports Microsoft.Win32

''' <summary>
''' Identifica el tipo, raiz y ruta de un registro
''' </summary>
''' <remarks></remarks>
Public Class RegistryAttribute
    Inherits Attribute

    Sub New(ByVal hive As RegistryHive, ByVal path As String)
        Me.Hive = hive
        Me.Key = path
    End Sub

    Public ReadOnly Hive As RegistryHive
    Public ReadOnly Key As String
End Class
