Imports System.Runtime.Serialization

''' <summary>
''' Serialized by DataContractSerializer. Every property is an input except TiempoEjecucion, which
''' Conexion.ExecuteQuery writes back after a query.
''' </summary>
<DataContract>
Public Class ConexionInfo
    <DataMember>
    Public Property AutentificacionWindows As Boolean
    <DataMember>
    Public Property Timeout As Integer
    <DataMember>
    Public Property ConnectionString As String
    <DataMember>
    Public Property MaxRegistros As Integer
    <DataMember>
    Public Property TiempoEjecucion As Integer
    <DataMember>
    Public Property SQL As String
    <DataMember>
    Public Property Proveedor As String
End Class
