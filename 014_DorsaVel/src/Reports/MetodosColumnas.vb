Imports ValmeZo

Namespace Reports
    ''' <summary>
    ''' The view models of each query's columns, made by the constructor registered for the type of
    ''' its column collection (or the plain one), and new calculated columns.
    ''' </summary>
    Public Module MetodosColumnas

        Private ReadOnly Constructores As New Dictionary(Of Type, Func(Of QueryColumnCollection, QueryColumnViewModelCollection))
        Private ReadOnly Vinculadas As New Dictionary(Of QueryColumnCollection, QueryColumnViewModelCollection)

        Public Sub RegisterViewModelsConstructor(Of T As QueryColumnCollection)(constructor As Func(Of QueryColumnCollection, QueryColumnViewModelCollection))
            Constructores(GetType(T)) = constructor
        End Sub

        Public Function ViewModels(columns As QueryColumnCollection) As QueryColumnViewModelCollection
            Dim vms As QueryColumnViewModelCollection = Nothing
            If Not Vinculadas.TryGetValue(columns, vms) Then
                Dim constructor As Func(Of QueryColumnCollection, QueryColumnViewModelCollection) = Nothing
                vms = If(Constructores.TryGetValue(columns.GetType, constructor), constructor(columns), New QueryColumnViewModelCollectionBasica(columns))
                Vinculadas(columns) = vms
            End If
            Return vms
        End Function

        ''' <summary>Lets the view models of these columns go.</summary>
        Public Sub DesVincular(columns As QueryColumnCollection)
            Dim vms As QueryColumnViewModelCollection = Nothing
            If Vinculadas.TryGetValue(columns, vms) Then
                vms.Desvincular()
                Vinculadas.Remove(columns)
            End If
        End Sub

        ''' <summary>Opens the properties of a new calculated column of the query; accepted, it is added to the columns.</summary>
        Public Sub NuevaColumnaCalculada(columns As QueryColumnCollection)
            Dim col = columns.Query.NewColumn()
            If Paneles.VentanaBase.MostrarVentana(New PanelColumnProperties(col, columns.Query, VistasPropiedadesColumna.General)) Then columns.Add(col)
        End Sub

        Private Class QueryColumnViewModelCollectionBasica
            Inherits QueryColumnViewModelCollection

            Public Sub New(columns As QueryColumnCollection)
                MyBase.New(columns, Function(c) New QueryColumnViewModel(c))
            End Sub
        End Class

    End Module
End Namespace
