' Holds the parameters defined for a catalog: a collection node whose children are rows of
' BI_PARAMETROS_CATALOGO, each wrapped as a ParametroCatalogo. NuevoParametro creates and
' registers a new row, and the enumerators expose the children as typed items. Each
' ParametroCatalogo maps its properties directly onto its row, adding a list-of-values object link
' and a secondary name that falls back to the main name.
Imports Sydadex.Bi.Core
Imports Sydadex.BI.SydadexService

Namespace Catalogos

    <AttMetaClase(TiposBase.ParametrosCatalogo, TiposBase.Catalogo)>
    Public NotInheritable Class ParametrosCatalogo
        Inherits ClaseBase

        Implements IEnumerable(Of ParametroCatalogo)

        ''' <summary>
        ''' Like Objetos, this node has no row of its own. Its children are the catalog-parameter
        ''' rows handled through NewClaseHija.
        ''' </summary>
        Public Sub New(ByVal padre As Catalogo)
            MyBase.New(padre, Nothing)
            Nombre = "Parametros catálogo"
            DefineHijos(Repo.Ds.BI_PARAMETROS_CATALOGO)
        End Sub

        Public Function Catalogo() As Catalogo
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New ParametroCatalogo(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a new list before enumerating, so the caller walks a snapshot.
        ''' Each child is converted to ParametroCatalogo as it is added.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ParametroCatalogo) Implements System.Collections.Generic.IEnumerable(Of ParametroCatalogo).GetEnumerator
            Dim vMisHijos As New List(Of ParametroCatalogo)
            For Each h As ClaseBase In Hijos()
                vMisHijos.Add(h)
            Next

            Return vMisHijos.GetEnumerator
        End Function

        ''' <summary>
        ''' Unlike the typed enumerator, this one returns the enumerator of Hijos directly, without
        ''' copying.
        ''' </summary>
        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function

        ''' <summary>
        ''' The row gets a new id and this catalog's id, and is added to the child table before it
        ''' is wrapped. No other column is set here.
        ''' </summary>
        Public Function NuevoParametro() As ParametroCatalogo
            Dim vParametroRow As dsBingo.BI_PARAMETROS_CATALOGORow
            vParametroRow = TablaHijosNewRow()
            vParametroRow.ID_PARAMETRO_CATALOGO = Repo.NuevoId
            vParametroRow.ID_CATALOGO = Catalogo.Id
            TablaHijosRows.Add(vParametroRow)

            Return New ParametroCatalogo(Me, vParametroRow)
        End Function

    End Class


    ''' <summary>
    ''' Wraps one BI_PARAMETROS_CATALOGO row; every property reads or writes its columns directly.
    ''' </summary>
    <AttMetaClase(TiposBase.ParametroCatalogo, TiposBase.ParametrosCatalogo)>
    Public NotInheritable Class ParametroCatalogo
        Inherits Sydadex.BI.Core.ClaseBase

        Public Sub New(ByVal padre As ParametrosCatalogo, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub

        Public Function ParametrosCatalogo() As ParametrosCatalogo
            Return Padre()
        End Function

        Public Function Catalogo() As Catalogo
            Return ParametrosCatalogo.Catalogo
        End Function

        ''' <summary>
        ''' A null ID_OBJETO_LOV means no list-of-values object. Otherwise the id is looked up among
        ''' the BI_OBJETOS rows. Setting Nothing clears the column.
        ''' </summary>
        Public Property ObjetoLov() As Objeto
            Get
                If ParametroCatalogoRow.IsID_OBJETO_LOVNull Then
                    Return Nothing
                Else
                    Return BuscarPrimo(ParametroCatalogoRow.ID_OBJETO_LOV, Repo.Ds.BI_OBJETOS)
                End If
            End Get
            Set(ByVal value As Objeto)
                If value Is Nothing Then
                    ParametroCatalogoRow.SetID_OBJETO_LOVNull()
                Else
                    ParametroCatalogoRow.ID_OBJETO_LOV = value.Id
                End If
            End Set
        End Property

        Friend Function ParametroCatalogoRow() As dsBingo.BI_PARAMETROS_CATALOGORow
            Return DataRow()
        End Function

        Private Property MiNombre2() As String
            Get
                Return ParametroCatalogoRow.NOMBRE2
            End Get
            Set(ByVal value As String)
                ParametroCatalogoRow.NOMBRE2 = value
            End Set
        End Property

        Public Property NumValores() As Int32
            Get
                Return ParametroCatalogoRow.NUM_VALORES
            End Get
            Set(ByVal value As Int32)
                ParametroCatalogoRow.NUM_VALORES = value
            End Set
        End Property

        Public Property MostrarLov() As Boolean
            Get
                Return ParametroCatalogoRow.MOSTRAR_LOV
            End Get
            Set(ByVal value As Boolean)
                ParametroCatalogoRow.MOSTRAR_LOV = value
            End Set
        End Property

        ''' <summary>
        ''' An empty stored value falls back to the main name plus an apostrophe. For example,
        ''' Nombre "Fecha" with no NOMBRE2 gives "Fecha'". Setting a value stores it as it is.
        ''' </summary>
        Public Property Nombre2() As String
            Get
                If MiNombre2 = "" Then
                    Return Nombre & "'"
                Else
                    Return MiNombre2
                End If
            End Get
            Set(ByVal value As String)
                MiNombre2 = value
            End Set
        End Property

    End Class

End Namespace
