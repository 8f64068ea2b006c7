Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo

Namespace Reports

''' <summary>
''' Control que muestra un multipredicate. 
''' 
''' Para comprender el codigo necesitas saber que es un multi predicate y como funciona. 
''' 
''' </summary>
Public Class ControlMultiPredicate
    Inherits Control
    Implements IBusinessItemReceiver

#Region "Estilo"

    Public Sub New()
        Dim rd = New ResourceDictionary With {
            .Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Controls/ControlMultiPredicateTemplate.xaml", UriKind.Absolute)
        }
        ' The template is looked up with the control's type as key, so the dictionary must hold
        ' one keyed by ControlMultiPredicate.
        Me.Template = rd(GetType(ControlMultiPredicate))
    End Sub


#End Region

    Public Shared ReadOnly MultiPredicateProperty As DependencyProperty = DependencyProperty.Register("MultiPredicate", GetType(MultiPredicate), GetType(ControlMultiPredicate))
    ''' <summary>
    ''' Fuente de datos
    ''' </summary>
    Public Property MultiPredicate() As MultiPredicate
        Get
            Return GetValue(MultiPredicateProperty)
        End Get
        Set(ByVal value As MultiPredicate)
            SetValue(MultiPredicateProperty, value)
        End Set
    End Property

#Region "Recibir objetos"

    ''' <summary>
    ''' Recibe el objeto que se le envía y lo añade como predicado.
    ''' </summary>
    ''' <param name="o">Objeto a añadir</param>
    Public Sub RecibirObjeto(o As ICommonBusinessItem) Implements IBusinessItemReceiver.RecibirObjeto
        ' MultiPredicate must be set before any item is received, because nothing here checks it
        ' for Nothing. Each item goes straight to AddPredicate with no filtering here.
        MultiPredicate.Predicados.AddPredicate(o)
    End Sub

#End Region

End Class
End Namespace
