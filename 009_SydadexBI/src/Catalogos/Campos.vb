' Holds the Campo children of one Tabla; the child rows come from BI_CAMPOS, and NewClaseHija
' wraps each one as a Campo. Enumeration and index access go through the Hijos list. New fields
' are added as rows that carry a fresh id and this table's id.
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.Framework

Namespace Catalogos
<AttMetaClase(TiposBase.Campos, TiposBase.Tabla)> Public NotInheritable Class Campos
    Inherits Core.ClaseBase
    Implements IEnumerable(Of Campo)
    ''' <summary>
    ''' Has no data row of its own, so the collection is reached only through its parent table.
    ''' DefineHijos binds the children to BI_CAMPOS.
    ''' </summary>
    Public Sub New(ByVal padre As Tabla)
        MyBase.New(padre, Nothing)
        Nombre = "Campos"
        DefineHijos(Repo.Ds.BI_CAMPOS)
    End Sub
    Public Function Tabla() As Tabla
        Return Padre()
    End Function
    Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As Sydadex.BI.Core.ClaseBase
        Return New Campo(Me, dr)
    End Function
    ''' <summary>Devuelve un IEnumerator que se utiliza para realizar iteraciones a traves de la coleccion</summary>
    Public Shadows Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Campo) Implements System.Collections.Generic.IEnumerable(Of Campo).GetEnumerator
        ' Copies the children into a new list first, so callers enumerate a snapshot instead of
        ' Hijos itself.
        Dim lista As New Generic.List(Of Campo)
        For Each Item As Campo In Me.Hijos
            lista.Add(Item)
        Next
        Return lista.GetEnumerator
    End Function
    Public Shadows Function GetEnumerator1() As System.Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
        ' Non-generic enumeration runs directly over Hijos, without the copy.
        Return Me.Hijos.GetEnumerator
    End Function
    ''' <summary>The field at a position (from 0), in the table's order.</summary>
    Default Public Overloads ReadOnly Property Item(ByVal indice As Integer) As Campo
        Get
            ' ElementAt throws for an index outside 0 to count minus one.
            Return Hijos.ElementAt(indice)
        End Get
    End Property
    ''' <summary>
    ''' Only spaces are trimmed, so "  Precio " becomes "Precio", while tabs stay and an empty name
    ''' is accepted. The row is added to the table before the wrapper is built, and each call
    ''' returns a new Campo object.
    ''' </summary>
    Public Function NuevoCampo(ByVal nombreCampo As String) As Campo
        If nombreCampo Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("nombreCampo")
        Dim dr As SydadexService.dsBingo.BI_CAMPOSRow = Me.TablaHijosNewRow
        dr.NOMBRE = nombreCampo.Trim(" "c)
        dr.ID_CAMPO = Repo.NuevoId
        dr.ID_TABLA = Id()
        Me.TablaHijosRows.Add(dr)
        Return New Campo(Me, dr)
    End Function
    ''' <summary>
    ''' Accepts as a child only a field whose table is this same table object.
    ''' </summary>
    Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As Core.ClaseBase) As Boolean
        Get
            If h Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("h")
            If h.Tipo = TiposBase.Campo Then
                Dim ins As Campo = h
                Return ins.Tabla Is Me.Tabla
            Else
                Return False
            End If
        End Get
    End Property
End Class
End Namespace
