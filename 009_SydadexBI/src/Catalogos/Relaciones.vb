' Holds the relations of one catalog as child items built from BI_RELACIONES rows. It creates new
' relations with default settings and can guess their join fields from the two tables. It also
' relays changes reported by its relations, and the removal of a child, as a single
' RelacionesCambiadasEvent.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService.dsBingo
Namespace Catalogos
    <AttMetaClase(TiposBase.Relaciones, TiposBase.Catalogo)>
    Public NotInheritable Class Relaciones
        Inherits ClaseBase
        Implements IEnumerable(Of Relacion)
#Region "General"
        ''' <summary>
        ''' Children are defined over the BI_RELACIONES table, and NewClaseHija turns each of their
        ''' rows into a Relacion.
        ''' </summary>
        Public Sub New(padre As Catalogo)
            MyBase.New(padre, Nothing)
            Nombre = "Relaciones"
            DefineHijos(Repo.Ds.BI_RELACIONES)
        End Sub
        Public Function Catalogo() As Catalogo
            Return CType(Padre(), Catalogo)
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Relacion(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a new list before enumerating, so the caller walks a snapshot.
        ''' The non-generic enumerator goes straight over Hijos.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Relacion) Implements IEnumerable(Of Relacion).GetEnumerator
            Dim r As New List(Of Relacion)
            For Each ih As Relacion In Hijos
                r.Add(ih)
            Next
            Return r.GetEnumerator
        End Function
        Public Function GetEnumerator1() As IEnumerator
            Return Hijos.GetEnumerator
        End Function

        Public Function Elementos() As IEnumerable(Of Relacion)
            Return Me.ToList
        End Function

        Private Function _GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return GetEnumerator1()
        End Function
#End Region

#Region "Eventos"
        Public Event RelacionesCambiadasEvent As EventHandler
        'conjunto de eventos 
        Friend Sub RelacionEliminada() Handles Me.HijoEliminadoEvent
            RelacionesCambiadas()
        End Sub
        Friend Sub RelacionesCambiadas()
            RaiseEvent RelacionesCambiadasEvent(Me, EventArgs.Empty)
        End Sub
#End Region

#Region "Hijos"
        ''' <summary>
        ''' A null argument throws. Only a Relacion whose parent is this very collection is
        ''' accepted.
        ''' </summary>
        Default Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("h")
                If h.Tipo() = TiposBase.Relacion AndAlso CType(h, Relacion).Relaciones Is Me Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Guesses the join from the key of tablaPadre to tablaHijo. Exactly one ParecePK field in
        ''' the parent becomes the key, no candidate falls back to its first field, and several
        ''' candidates become the whole Campos2 with no key to match. The child field with the same
        ''' name, compared case-insensitively, becomes Campos1 and the key alone becomes Campos2.
        ''' Example: a single key ID_CLIENTE and a child field id_cliente give Campos1 =
        ''' {id_cliente} and Campos2 = {ID_CLIENTE}.
        ''' </summary>
        Public Function NuevaRelacion(tablaHijo As Tabla, tablaPadre As Tabla) As Relacion
            Dim campoPK As Campo = Nothing
            Dim campoFK As Campo = Nothing

            'Creamos la relación
            Dim rel As Relacion = NuevaRelacion()

            'asociamos las tablas a la relación recién creada
            rel.Tabla1 = tablaHijo
            rel.Tabla2 = tablaPadre

            ' The Relacion setter may have refused tablaPadre, leaving Tabla2 as Nothing; in that
            ' case no fields are guessed.
            If rel.Tabla1 IsNot Nothing AndAlso rel.Tabla2 IsNot Nothing Then

                'Se supone que esta relación une a t2.pk con t1.fk
                'El "Posible" campo de la tabla primo que nos une con el hijo
                Dim posiblektPadre = (From c In rel.Tabla2.Campos Where c.ParecePK).ToArray
                If posiblektPadre.Count = 1 Then                 'Si sólo aparece una clave primaria
                    campoPK = posiblektPadre.FirstOrDefault      'La vamos a poner como clave primaria
                    rel.Campos2 = posiblektPadre             'Ponemos la relación
                Else
                    If posiblektPadre.Count = 0 Then             'Si no hay encontramos ninguna clave primaria candidata, buscamos en todos los campos
                        campoPK = rel.Tabla2.Campos.FirstOrDefault() 'Buscamos la clave primaria
                    Else                                ' Si hay más de una candidata, usamos todaslas candidatas
                        rel.Campos2 = posiblektPadre
                    End If
                End If
                If campoPK IsNot Nothing Then
                    campoFK = (From c In rel.Tabla1.Campos Where c.Nombre.ToUpperInvariant = campoPK.Nombre.ToUpperInvariant).FirstOrDefault
                    If campoFK IsNot Nothing Then
                        rel.Campos1 = {campoFK}
                        rel.Campos2 = {campoPK}
                    End If
                End If
            End If
            Return rel
        End Function

        ''' <summary>
        ''' Defaults are an inner join, a generated name and WHERE clause, and all three checks
        ''' enabled. The placeholder NOMBRE stays hidden while AUTO_NOMBRE is set. The row gets a
        ''' fresh id and this catalog's id, and it is added to the child table before the wrapper is
        ''' built.
        ''' </summary>
        Friend Function NuevaRelacion() As Relacion
            Dim row As BI_RELACIONESRow
            row = CType(TablaHijosNewRow(), BI_RELACIONESRow)
            row.ID_RELACION = Repo.NuevoId()
            row.ID_CATALOGO = Catalogo.Id()
            row.NOMBRE = "..."
            row.RELACION_EXTERNA_1 = False
            row.RELACION_EXTERNA_2 = False
            row.AUTO_WHERE = True
            row.AUTO_NOMBRE = True
            row.CLAUSULA_WHERE = ""
            row.COMPROBAR1 = True
            row.COMPROBAR2 = True
            row.COMPROBAR3 = True

            TablaHijosRows.Add(row)
            Dim r As New Relacion(Me, row)
            Return r
        End Function
#End Region

    End Class
End Namespace
