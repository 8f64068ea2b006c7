' Edits a single value in a generic window, or sends ExecuteSentencesAction values to the SQL
' expression editor. The first Show returns the edited Value, or the original when cancelled. The
' second Show reports whether anything changed. ShowAction deserializes an XML element into an
' EngineAction, edits it, and writes the result back into the same element.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Controls

Namespace Paneles
Public Class PanelEditValue
    Inherits DorsaVel.Paneles.PanelBase

    Public Property Label As String
    Public Property Value As Object
    Public Property ValueType As Type

    Private Sub New(newValueType As Type, instance As Object, labelText As String)

        MyBase.New("SYDADEX")
        InitializeComponent()
        Value = instance
        ValueType = newValueType
        Label = labelText
        StartSize = New Size(If(TypeOf instance Is EngineAction, 450, 360), MinHeight)
        IsHeightSizable = False
        AcceptIconVisible = False
        CerrarSinPreguntar = True
        DataContext = New Clon(Me)

    End Sub

    Public Shared Function Show(type As Type, value As Object, label As String) As Object

        Dim ventana As New PanelEditValue(type, value, label)
        If VentanaBase.MostrarVentana(ventana) Then
            Return ventana.Value
        Else
            ' Cancelling returns the value passed in, so callers can assign the result
            ' unconditionally.
            Return value
        End If

    End Function

    Public Shared Function Show(value As Object, engine As EngineContext) As Boolean
        If TypeOf value Is ExecuteSentencesAction Then
            Dim action = CType(value, ExecuteSentencesAction)
            ' The sentences are serialized and turned into an expression the SQL editor can work
            ' on. If EditExpression hands back the same instance, that counts as no change.
            Dim expression As IExpression(Of IEnumerable(Of IInstruccion)) = Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(action.Sentences).ToExpression(Of IEnumerable(Of IInstruccion))
            Dim newExpression = PanelEditorSydadexSQL.EditExpression(expression, engine)
            If newExpression IsNot expression Then
                action.Sentences = newExpression.SydadexSerialize.SydadexDeserialize(Of IEnumerable(Of IInstruccion))
                Return True
            Else
                Return False
            End If
        Else
            ' A Nothing value gives the window a Nothing ValueType.
            Dim ventana As New PanelEditValue(value?.GetType, value, Nothing)
            Return VentanaBase.MostrarVentana(ventana)
        End If
    End Function

    Public Shared Function ShowAction(element As ICmlElement, engine As EngineContext) As Boolean

        Dim action = element.SydadexXml.SydadexDeserialize(Of EngineAction)
        If Show(action, engine) Then
            ' Serializing the same action object picks up what Show changed on it, such as the new
            ' Sentences.
            Dim newElement As ICmlElement = action.SydadexSerialize.ToSydadexXml
            ' The element keeps its identity. Its name, attributes and items are taken from the
            ' re-serialized action.
            element.Name = newElement.Name
            element.Attributes = newElement.Attributes
            ' ICmlElement.Items is read-only; CmlElement's own Items replaces the list.
            Dim cml = TryCast(element, CmlElement)
            If cml IsNot Nothing Then
                cml.Items = newElement.Items.ToList
            Else
                ' Elements that are not CmlElement only get the new items appended through
                ' AddItem.
                For Each item In newElement.Items
                    element.AddItem(item)
                Next
            End If
            Return True
        Else
            Return False
        End If

    End Function

End Class
End Namespace
