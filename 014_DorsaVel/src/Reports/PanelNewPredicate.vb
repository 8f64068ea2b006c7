Imports ValmeZo
Imports ValmeZo.Language

Namespace Reports
    ''' <summary>A new filter: a business item chosen from the catalog, then the filter's properties.</summary>
    Public NotInheritable Class PanelNewPredicate

        ''' <summary>Nothing when the choice or the properties are cancelled.</summary>
        Public Shared Function NewPredicate(catalog As ICommonCatalog, sheet As ICommonSheet) As PredicateBase
            Dim nodo = Paneles.PanelSeleccionNodo.Seleccionar(Of NodoSydadexBase)(Literals.NewFilter, New NodoSydadexObjetosExtendido2(catalog, Nothing),
                                                                                  Function(n) TypeOf n Is NodoSydadexBase AndAlso Not CType(n, NodoSydadexBase).Objeto.EsCarpeta)
            If nodo Is Nothing Then Return Nothing
            Return PanelPropiedadesFiltro.AbrirNuevoFiltro(ValmeZo.Predicate.CreatePredicate(nodo.Objeto), sheet?.Report)
        End Function

    End Class
End Namespace
