Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Namespace SydadexService

    ''' <summary>
    ''' The service reference's name for the repository DataSet: 005's DralaZa.dsBingo, the one full copy.
    ''' </summary>
    <Serializable, XmlRoot("dsBingo")>
    Public Class dsBingo
        Inherits Global.DralaZa.dsBingo

        Public Sub New()
            MyBase.New
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' The service reference's name for 005's DralaZa.dsPlanificaciones.
    ''' </summary>
    <Serializable, XmlRoot("dsPlanificaciones")>
    Public Class dsPlanificaciones
        Inherits Global.DralaZa.dsPlanificaciones

        Public Sub New()
            MyBase.New
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' The service reference's copy of 005's DralaZa.ConexionInfo, with the flag that makes XmlSerializer send
    ''' AutentificacionWindows. Its XML type is named apart from the base's.
    ''' </summary>
    <XmlType("ConexionInfoServicio")>
    Public Class ConexionInfo
        Inherits Global.DralaZa.ConexionInfo

        <XmlIgnore>
        Public Property AutentificacionWindowsSpecified As Boolean
    End Class

    ''' <summary>
    ''' The answer of the service's connection tests and queries: the table read, or the error met.
    ''' </summary>
    Public Class RespuestaWeb
        Public Property TieneError As Boolean
        Public Property TextoError As String
        Public Property Tabla As DataTable
    End Class

End Namespace
