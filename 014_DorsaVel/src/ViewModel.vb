Option Explicit On
Option Infer On
Option Strict On
Imports ValmeZo
Imports ValmeZo.Language

Imports Sydadex.Sql

Imports System.Windows

''' <summary>
''' Base ViewModel
''' </summary>
''' <typeparam name="T">Type model</typeparam>
''' <remarks>Al implementar el ViewModel se deberan indicar las propiedades que se deseen con el attribute <see cref="ModelProperty"/></remarks>
Public MustInherit Class ViewModel(Of T)
    Protected ReadOnly Model As T

    ''' <summary>
    ''' Comstructor
    ''' </summary>
    ''' <param name="model">Model for this ViewModel</param>
    ''' <param name="loadViewModel">Si es true automaticamente se crearan las propiedades en el viewmodel con atributos <see cref="ModelProperty"/></param>
    Public Sub New(model As T, Optional loadViewModel As Boolean = False)
        Me.Model = model
        ' VB runs this base constructor before the derived class's field and property
        ' initializers, so those initializers can overwrite values loaded here.
        If loadViewModel Then Me.LoadViewModel()
    End Sub

    ''' <summary>
    ''' Inicializa las propiedades del viewmodel (Properties With <see cref="ModelProperty"/> atribute)
    ''' </summary>
    Public Sub LoadViewModel()

        Dim PerpertiesView = Me.GetType.GetProperties

        Dim PropiedadesConAtributo = PerpertiesView.
            Where(Function(p) p.HasAttribute(Of ModelProperty)).
            ToList

        For Each p In PropiedadesConAtributo
            ' Properties are matched only by name. A view-model property with no model
            ' counterpart throws instead of being skipped.
            Dim PropModel = Model.GetType.GetProperty(p.Name)

            If PropModel Is Nothing Then
                Throw New NullReferenceException(String.Format(Literals.ThePropertyParameterBetweenQuotesNotExistsInParameterBetweenQuotesParenthesesViewModelColonParameterBetweenQuotes,
                                                               p.Name, Me.Model.GetType.ToString, Me.GetType.ToString))
            Else

                ' CreateFrom converts the model value to the view-model property type, so the
                ' two types need not be the same.
                Dim ValorFuente = ExtensionesDeType.CreateFrom(p.PropertyType,
                                    PropModel.GetValue(Me.Model), Nothing)

                p.SetValue(Me, ValorFuente)
            End If
        Next
    End Sub

End Class
