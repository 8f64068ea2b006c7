' Represents the ordered hierarchy levels of a query object, each child wrapping one row of the
' query hierarchies table. Level 0 is always the query object's own Objeto, and levels 1 to n map
' to the children in enumeration order, both for the source object and the field alias. Dropping a
' dimension object from the same catalog appends a new level.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General

Namespace Consultas

<AttMetaClase(TiposBase.JerarquiasConsulta, TiposBase.ObjetoConsulta)> _
Public NotInheritable Class JerarquiasConsulta
    Inherits ClaseBase
    Implements IEnumerable(Of JerarquiaConsulta)

    'PROTEGIDO
    Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
        Return New JerarquiaConsulta(Me, dr)
    End Function

    'PUBLICO

    Public Sub New(padre As ObjetoConsulta)
        'Base
        MyBase.New(padre, Nothing)

        'Locales
        Nombre = "Jerarquías consulta"

        'Hijos
        DefineHijos(Repo.Ds.BI_JERARQUIAS_CONSULTA)
    End Sub

    Public Function ObjetoConsulta() As ObjetoConsulta
        Return Padre()
    End Function

    ''' <summary>
    ''' Copies the children into a typed list, so enumeration runs over a snapshot, and a child that
    ''' is not a JerarquiaConsulta fails the cast here.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of JerarquiaConsulta) Implements IEnumerable(Of JerarquiaConsulta).GetEnumerator
        Dim lst As New List(Of JerarquiaConsulta)
        For Each jer As JerarquiaConsulta In Hijos()
            lst.Add(jer)
        Next
        Return lst.GetEnumerator
    End Function
    ''' <summary>
    ''' The non-generic path returns the children's enumerator directly, without the copy.
    ''' </summary>
    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Hijos.GetEnumerator
    End Function

    ''' <summary>
    ''' Level n maps to the nth child through ElementAt(n - 1), so nivel 2 returns the second
    ''' child's Objeto, while a negative or too-large level throws.
    ''' </summary>
    Public Function OrigenEnPos(nivel As Integer) As Catalogos.Objeto
        If nivel = 0 Then
            Return ObjetoConsulta().Objeto
        Else
            Return Me.ElementAt(nivel - 1).Objeto
        End If
    End Function

    Public Function CampoAliasNivel0() As String
        Return "bi_nivel0"
    End Function

    ''' <summary>
    ''' Uses the same level mapping as OrigenEnPos, but level 0 gets a fixed alias.
    ''' </summary>
    Public Function CampoAliasEnPos(nivel As Integer) As String
        If nivel = 0 Then
            Return CampoAliasNivel0()
        Else
            Return Me.ElementAt(nivel - 1).CampoAlias
        End If
    End Function

    Public Function NuevaJerarquia(o As Catalogos.Objeto) As JerarquiaConsulta
        'precondiciones
        If o Is Nothing Then Throw New SydadexArgumentoNulo("o")
        'creación
        Dim jr As dsBingo.BI_JERARQUIAS_CONSULTARow = TablaHijosNewRow()
        jr.ID_JERARQUIA_CONSULTA = Repo.NuevoId
        ' POSICION is one-based and appended, so with two existing levels the new row gets 3.
        jr.POSICION = Me.Count + 1
        jr.ID_OBJETO_CONSULTA = Padre.Id
        jr.ID_OBJETO = o.Id
        TablaHijosRows().Add(jr)
        Return New JerarquiaConsulta(Me, jr)


    End Function

    Public Function Catalogo() As Catalogos.Catalogo
        Return ObjetoConsulta.Catalogo
    End Function

    ''' <summary>
    ''' Accepts a drop only when the query's object is a dimension and the dropped item is a
    ''' dimension Objeto of the very same catalog instance.
    ''' </summary>
    Public Overrides ReadOnly Property AdmiteElDrop(h As ClaseBase) As Boolean
        Get
            'precondiciones
            If h Is Nothing Then Throw New SydadexArgumentoNulo("h")
            'lógica
            If Not ObjetoConsulta.Objeto Is Nothing AndAlso ObjetoConsulta.Objeto.TipoObjeto = Catalogos.TiposObjetos.ObjetoDimension AndAlso h.Tipo = TiposBase.Objeto Then
                Dim o As Catalogos.Objeto = h
                Return o.TipoObjeto = Catalogos.TiposObjetos.ObjetoDimension And ReferenceEquals(o.Catalogo, Catalogo)
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Converts the dropped item to Objeto implicitly, so it depends on AdmiteElDrop having
    ''' accepted it first.
    ''' </summary>
    Public Overrides Sub ElementoDrop(o As ClaseBase)
        'precondiciones
        If o Is Nothing Then Throw New SydadexArgumentoNulo("o")
        'Lógica
        NuevaJerarquia(o)
    End Sub

    Public Function ObjetoOrdenacionPadre() As Catalogos.Objeto
        If Not ObjetoConsulta().Objeto Is Nothing Then
            ' Falls back to the query's own object when it has no ordering object.
            Return If(ObjetoConsulta().Objeto.ObjetoOrdenacion(), ObjetoConsulta().Objeto)
        End If
        Return Nothing
    End Function

End Class

End Namespace
