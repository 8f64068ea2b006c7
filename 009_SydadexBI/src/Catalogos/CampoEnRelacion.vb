' Each CampoEnRelacion wraps one BI_CAMPOS_EN_RELACIONES row and resolves its ID_CAMPO to a Campo.
' CamposEnRelacion is the collection node under a Relacion: DefineHijos binds it to that table,
' and NewClaseHija wraps each child row. SincronizaCampos makes the entries match a reference
' sequence of fields. It uses the enumerator, ExisteCampo and NuevoCampoEnRelacion to do this.
' EsCorrecto checks that the assigned field belongs to one of the relation's two tables, and
' Nombre is derived from that check.
Imports System.Windows.Forms


Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos


Namespace Catalogos


    ''' <summary>
    ''' Un campo de una relación con declaración explícita que incluye el
    ''' campo que la materializa
    ''' </summary>
    <AttMetaClase(TiposBase.CampoEnRelacion, TiposBase.CamposEnRelacion)> _
    Public NotInheritable Class CampoEnRelacion

        Inherits ClaseBase

        ''' <summary>
        ''' padre is the CamposEnRelacion passed to the constructor, so the chain through Relacion
        ''' to Catalogo below starts here.
        ''' </summary>
        Public Function CamposEnRelacion() As CamposEnRelacion
            Return padre
        End Function

        Public Function Relacion() As Relacion
            Return CamposEnRelacion.Relacion
        End Function

        Public Function Catalogo() As Catalogo
            Return CamposEnRelacion.Relacion.Catalogo
        End Function

        Public Property Campo() As Campo
            Get
                ' A null ID_CAMPO means no field is assigned; otherwise the id is resolved through
                ' BuscarPrimo against Repo.Ds.BI_CAMPOS.
                If Not CampoEnRelacionRow.IsID_CAMPONull Then
                    Return BuscarPrimo(CampoEnRelacionRow.ID_CAMPO, Repo.Ds.BI_CAMPOS)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal c As Campo)
                ' Nothing clears the id instead of failing; Nombre depends on Campo, so the change
                ' is signalled after either branch.
                If c Is Nothing Then
                    CampoEnRelacionRow.SetID_CAMPONull()
                Else
                    CampoEnRelacionRow.ID_CAMPO = c.Id
                End If
                NombreCambiado_Click()
            End Set
        End Property

        Friend Function CampoEnRelacionRow() As SydadexService.dsBingo.BI_CAMPOS_EN_RELACIONESRow
            ' Relies on the underlying row belonging to BI_CAMPOS_EN_RELACIONES, as rows from
            ' DefineHijos and NuevoCampoEnRelacion do.
            Return DataRow()
        End Function

        Public Sub New(padre As CamposEnRelacion, r As System.Data.DataRow)
            MyBase.New(padre, r)
        End Sub

        'Comprueba si la relación de pertenencia es coherente.
        Friend Function EsCorrecto() As Boolean
            ' Campo is read once, so the lookup runs a single time per check.
            Dim c As Campo = Campo
            ' False when no field is assigned or when the field's table is neither Tabla1 nor
            ' Tabla2.
            Return c IsNot Nothing AndAlso (c.Tabla Is Relacion.Tabla1 Or c.Tabla Is Relacion.Tabla2)
        End Function

        Public Overrides Property Nombre() As String
            Get
                ' This guard keeps Campo.Nombre from being read on Nothing; the setter discards
                ' values, so the name only follows the field.
                If Not EsCorrecto() Then
                    Return "(indefinido)"
                End If
                Return Campo.Nombre
            End Get
            Set(ByVal value As String)
                'Ignorado
            End Set
        End Property

    End Class

    ''' <summary>
    ''' El conjunto de campos asumiidos en una relación
    ''' </summary>
    <AttMetaClase(TiposBase.CamposEnRelacion, TiposBase.Relacion)> _
    Public NotInheritable Class CamposEnRelacion

        Inherits ClaseBase
        Implements System.Collections.IEnumerable

        Sub New(padre As Relacion)
            ' The collection node has no row of its own, hence Nothing; its children come from the
            ' table given to DefineHijos.
            MyBase.New(padre, Nothing)
            Nombre = "Campos en relación"
            DefineHijos(Repo.Ds.BI_CAMPOS_EN_RELACIONES)
        End Sub

        Public Function Relacion() As Relacion
            Return padre
        End Function

        Protected Overrides Function NewClaseHija(dr As System.Data.DataRow) As ClaseBase
            ' Factory the base class uses to wrap each child row of BI_CAMPOS_EN_RELACIONES.
            Return New CampoEnRelacion(Me, dr)
        End Function

        'La colección de campos en la forma natural
        Public Overloads Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CampoEnRelacion)
            'Lamentable eficiencia
            Dim res As New List(Of CampoEnRelacion)
            ' Copying Hijos into a new list gives a typed enumerator; removing elements while
            ' iterating over the copy does not disturb the loop.
            For Each c As CampoEnRelacion In Hijos
                res.Add(c)
            Next c
            Return res.GetEnumerator
        End Function

        Public Overloads Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The non-generic path hands out the enumerator of Hijos directly, without copying.
            Return Hijos.GetEnumerator()
        End Function

        'Añade una materialización de relación sin asignar
        Friend Function NuevoCampoEnRelacion(c As Campo) As CampoEnRelacion
            ' The row gets a fresh id and the owning relation's id, and it is added to the table
            ' before the wrapper exists; Campo is then set through the property, so a Nothing
            ' field leaves ID_CAMPO null.
            Dim r As SydadexService.dsBingo.BI_CAMPOS_EN_RELACIONESRow = TablaHijosNewRow()
            r.ID_CAMPO_EN_RELACION = Repo.NuevoId
            r.ID_RELACION = Relacion.Id
            TablaHijosRows.Add(r)
            Return New CampoEnRelacion(Me, r) With {.Campo = c}
        End Function

        'Retorna si el campo indicado es una asignación de una relación
        Friend Function ExisteCampo(c As Campo) As Boolean
            For Each c1 As CampoEnRelacion In Me
                ' Is compares references, so a match needs c1.Campo to return the very object
                ' passed in.
                If c1.Campo Is c Then
                    Return True
                End If
            Next c1
            Return False
        End Function

        'Sincroniza el conjunto de campos en la relación tomando como referencia
        'una secuencia de campos
        Friend Sub SincronizaCampos(todosCampos As System.Collections.Generic.IEnumerable(Of Campo))
            If todosCampos Is Nothing Then
                Throw New Sydadex.Framework.General.SydadexArgumentoNulo("todosCampos")
            End If

            ' First pass: entries whose field is not in the sequence are removed. For example,
            ' entries {A,B} with sequence {B,C} lose A.
            For Each c As CampoEnRelacion In Me
                If Not todosCampos.Contains(c.Campo) Then
                    'Asignación fantasma que designa a un campo que no existe
                    c.EliminaElemento()
                End If
            Next c

            ' Second pass: fields without an entry get one, so the example ends as {B,C}.
            For Each c As Campo In todosCampos
                If Not ExisteCampo(c) Then
                    NuevoCampoEnRelacion(c)
                End If
            Next c
        End Sub

    End Class

End Namespace
