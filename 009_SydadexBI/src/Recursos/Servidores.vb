' Holds the servers of one technology as Servidor wrappers over BI_SERVIDORES rows, enumerates
' them as a snapshot list, and creates new servers with default settings through NuevoServidor.
Imports System.Data.Common
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Recursos.Repositorio

Namespace Recursos
    <AttMetaClase(TiposBase.Servidores, TiposBase.Tecnologia)>
    Public NotInheritable Class Servidores
        Inherits ClaseBase
        Implements IEnumerable(Of Servidor)

        Public Sub New(ByVal padre As Tecnologia)
            MyBase.New(padre, Nothing)
            Nombre = "Servidores"
            Me.DefineHijos(Repo.Ds.BI_SERVIDORES)
        End Sub
        Public Function Tecnologia() As Tecnologia
            Return Padre()
        End Function
        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return New Servidor(Me, dr)
        End Function

        ''' <summary>
        ''' Enumeration walks a list copied at this call, not Hijos itself.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Servidor) Implements System.Collections.Generic.IEnumerable(Of Servidor).GetEnumerator
            Dim l As New List(Of Servidor)
            For Each h As Servidor In Hijos()
                l.Add(h)
            Next
            Return l.GetEnumerator()
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator()
        End Function

        Public Function NuevoServidor() As Servidor
            ' The children are read before the new row is added to the table.
            LeeHijos()
            Dim c As dsBingo.BI_SERVIDORESRow = TablaHijosNewRow()
            c.ID_SERVIDOR = Repo.NuevoId
            c.ID_TECNOLOGIA = Tecnologia.Id
            ' "..." is only a placeholder: with AUTO_NOMBRE True, Nombre is built from SERVIDOR
            ' and BASE_DE_DATOS instead.
            c.NOMBRE = "..."
            c.SERVIDOR = ""
            c.FECHA_CREACION = Date.Now
            c.AUTO_NOMBRE = True
            c.AUTO_CONNECTION_STRING = True
            c.DESCRIPCION = ""
            c.CONNECTION_STRING = ""
            c.USUARIO = ""
            ' An empty plain password has no "==" prefix, so the first Password read stores its
            ' encrypted form.
            c.PASSWORD = ""
            ' "BD" is kept only if it is a TiposAutentificacion name; otherwise
            ' TipoAutentificacion reads it as Windows.
            c.TIPO_AUTENTIFICACION = "BD"
            TablaHijosRows.Add(c)
            Dim servidor As New Servidor(Me, c)
            Return servidor
        End Function


    End Class

End Namespace
