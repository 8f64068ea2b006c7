' Holds the named properties of a template or a panel and hands out Propiedad wrappers over
' BI_PROPIEDADES rows. Looking a name up through the default Item property either finds the
' existing child or creates and registers a new row, so reading is enough to add a property, while
' Existe checks without creating anything. CopiarDe relies on Item to copy values from another
' collection by name.
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos.Repositorio
Imports Sydadex.Framework

Namespace Recursos
    <AttMetaClase(TiposBase.Propiedades, TiposBase.Plantilla)>
    Public NotInheritable Class Propiedades
        Inherits ClaseBase
        Implements IEnumerable(Of Propiedad)


        Public Function TipoPadre() As TiposBase
            Return Padre.Tipo
        End Function
        Public Function PlantillaPadre() As Plantilla
            ' Returns Nothing for any other parent type, so callers must check the result before
            ' use.
            If Padre.Tipo = TiposBase.Plantilla Then Return CType(Padre(), Plantilla)
            Return Nothing
        End Function
        Public Function PanelPadre() As Sydadex.BI.Aplicaciones.Panel
            If Padre.Tipo = TiposBase.Panel Then Return CType(Padre(), Sydadex.BI.Aplicaciones.Panel)
            Return Nothing
        End Function


        Public Sub New(ByVal padre As ClaseBase)
            MyBase.new(padre, Nothing)
            Nombre = "Propiedades"
            Me.DefineHijos(Repo.Ds.BI_PROPIEDADES)
        End Sub

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Propiedad(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a list first, so enumeration walks a snapshot taken at this
        ''' call and is not affected by later changes to Hijos.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Propiedad) Implements System.Collections.Generic.IEnumerable(Of Propiedad).GetEnumerator
            Dim l As New List(Of Propiedad)
            For Each h As Propiedad In Hijos()
                l.Add(h)
            Next
            Return l.GetEnumerator()
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator()
        End Function

        Public Overloads Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New General.SydadexArgumentoNulo("h")
                ' Only a Propiedad that is already one of this collection's children is admitted;
                ' an object of the right type that is not yet listed returns False.
                If h.Tipo = TiposBase.Propiedad AndAlso Hijos.Contains(h) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal nombrePropiedad As String) As Propiedad
            Get
                ' A deleted collection answers Nothing instead of creating rows.
                If HaSidoBorrado() Then Return Nothing
                For Each p As Propiedad In Me
                    If p.Nombre = nombrePropiedad Then Return p
                Next
                ' No property has that name, so a new row is made with a fresh id and linked to
                ' the parent.
                Dim dr As dsBingo.BI_PROPIEDADESRow = TablaHijosNewRow()
                dr.ID_PROPIEDAD = Repo.NuevoId
                dr.SetID_PLANTILLANull()
                ' ID_PLANTILLA is nulled first and set again only for a Plantilla parent; a Panel
                ' parent fills ID_PANEL, and any other parent leaves the row linked to neither.
                Select Case Padre.Tipo
                    Case TiposBase.Plantilla
                        dr.ID_PLANTILLA = Padre.Id
                    Case TiposBase.Panel
                        dr.ID_PANEL = Padre.Id
                End Select
                dr.NOMBRE = nombrePropiedad
                TablaHijosRows.Add(dr)
                Return New Propiedad(Me, dr)
            End Get

        End Property

        Public ReadOnly Property Existe(ByVal nombrePropiedad As String) As Boolean
            Get
                Dim r As Boolean = False
                For Each p As Propiedad In Me
                    If p.Nombre = nombrePropiedad Then
                        r = True
                        Exit For
                    End If
                Next
                Return r
            End Get

        End Property

        ''' <summary>
        ''' Each source property is matched by name and created here if missing; properties present
        ''' only in this collection keep their values.
        ''' </summary>
        Public Sub CopiarDe(ByVal p As Propiedades)
            If p Is Nothing Then Throw New General.SydadexArgumentoNulo
            For Each pr As Propiedad In p
                Item(pr.Nombre).CopiarDE(pr)
            Next
        End Sub

    End Class


End Namespace
