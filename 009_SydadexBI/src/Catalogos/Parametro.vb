' Represents one parameter of an Accion, stored as a row of BI_PARAMETROS. It holds an optional
' reference to a BI object and a data type kept as text. When no type is stored, the type is taken
' from the referenced object.
Imports Sydadex.Bi.Core

Namespace Catalogos

    <AttMetaClase(TiposBase.Parametro, TiposBase.Accion)>
    Public NotInheritable Class Parametro
        Inherits ClaseBase

        Public Sub New(ByVal padre As Accion, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub

        Public Function Accion() As Accion
            Return Padre()
        End Function

        Public Function Catalogo() As Catalogo
            Return Accion.Catalogo
        End Function

        ''' <summary>
        ''' A null ID_OBJETO means no object. Otherwise the id is looked up among the BI_OBJETOS
        ''' rows through BuscarPrimo. Setting Nothing clears the column.
        ''' </summary>
        Public Property Objeto() As Objeto
            Get
                If ParametroRow.IsID_OBJETONull Then
                    Return Nothing
                Else
                    Return BuscarPrimo(ParametroRow.ID_OBJETO, Repo.Ds.BI_OBJETOS)
                End If
            End Get
            Set(ByVal value As Objeto)
                If value Is Nothing Then
                    ParametroRow.SetID_OBJETONull()
                Else
                    ParametroRow.ID_OBJETO = value.Id
                End If
            End Set
        End Property

        Friend Function ParametroRow() As SydadexService.dsBingo.BI_PARAMETROSRow
            Return DataRow()
        End Function

        ''' <summary>
        ''' The stored text is parsed only if it exactly equals one of the enum's names. Empty or
        ''' unknown text reads as Caracter.
        ''' </summary>
        Private Property MiTipoDato() As TiposDatoBNG
            Get
                Dim vTipo As Type = GetType(TiposDatoBNG)
                If [Enum].GetNames(vTipo).Contains(ParametroRow.TIPO_DATO) Then
                    Return CType([Enum].Parse(vTipo, ParametroRow.TIPO_DATO), TiposDatoBNG)
                Else
                    Return TiposDatoBNG.Caracter
                End If
            End Get
            Set(ByVal value As TiposDatoBNG)
                ParametroRow.TIPO_DATO = value.ToString()
            End Set
        End Property

        ''' <summary>
        ''' Only an empty stored type defers to the object. For example, TIPO_DATO "" with a Numero
        ''' object gives Numero, while "" with no object gives Caracter. Once a value is set, the
        ''' enum name is written, and from then on the object's type no longer applies.
        ''' </summary>
        Public Property TipoDato() As TiposDatoBNG
            Get
                If ParametroRow.TIPO_DATO = "" And Me.Objeto IsNot Nothing Then
                    Return Me.Objeto.TipoDato
                Else
                    Return MiTipoDato
                End If
            End Get
            Set(ByVal value As TiposDatoBNG)
                MiTipoDato = value
            End Set
        End Property

    End Class

End Namespace
