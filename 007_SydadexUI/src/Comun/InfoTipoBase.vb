Imports System.Reflection
Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' Lo que UIRepo sabe de cada clase del modelo: su AttMetaClase, su grupo (GrupoRestriccion del valor
    ''' de TiposBase), su presentador UI, sus acciones y su lugar en el árbol de tipos.
    ''' </summary>
    Public Class InfoTipoBase
        Public ReadOnly Property Tipo As Type
        Public ReadOnly Property MetaClase As AttMetaClase
        Public Property UI As Type
        Public Property Padre As InfoTipoBase
        Public ReadOnly Property Hijos As New List(Of InfoTipoBase)
        ''' <summary>Las acciones declaradas por el presentador y por las clases de acciones del tipo.</summary>
        Public ReadOnly Property InfoAcciones As New List(Of MemberInfo)

        Public Sub New(ByVal t As Type)
            If t Is Nothing Then Throw New ArgumentNullException("t")
            _Tipo = t
            _MetaClase = CType(Attribute.GetCustomAttribute(t, GetType(AttMetaClase), True), AttMetaClase)
        End Sub

        Private Function Grupo() As GrupoRestriccionAttribute
            Dim campo As FieldInfo = GetType(TiposBase).GetField([Enum].GetName(GetType(TiposBase), MetaClase.TipoBase))
            If campo Is Nothing Then Return Nothing
            Return CType(Attribute.GetCustomAttribute(campo, GetType(GrupoRestriccionAttribute)), GrupoRestriccionAttribute)
        End Function

        ''' <summary>El grupo del tipo, o el de su padre si el valor no lleva GrupoRestriccion.</summary>
        Public Function GrupoDescripcion() As String
            Dim g = Grupo()
            If g IsNot Nothing Then Return g.Descripcion
            If Padre IsNot Nothing Then Return Padre.GrupoDescripcion
            Return [Enum].GetName(GetType(TiposBase), MetaClase.TipoBase)
        End Function

        ''' <summary>El supergrupo del primer antecesor (o él mismo) que declara uno.</summary>
        Public Function SuperGrupo() As TipoSuperGrupo
            Dim g = Grupo()
            If g IsNot Nothing AndAlso Not g.SinSuperGrupo Then Return g.SuperGrupo
            If Padre IsNot Nothing Then Return Padre.SuperGrupo
            Return Nothing
        End Function

        ''' <summary>Añade los miembros públicos de t que llevan AccionAttribute.</summary>
        Public Sub LeerAcciones(ByVal t As Type)
            For Each m As MemberInfo In t.GetMembers
                If m.IsDefined(GetType(AccionAttribute), False) Then InfoAcciones.Add(m)
            Next
        End Sub

        Public Overrides Function ToString() As String
            Return Tipo.Name
        End Function
    End Class
End Namespace
