' Lets the user pick one or several objects from a list in a modal window, with an optional text
' filter. The shared factory functions build the panel from an options object and show it through
' VentanaBase. They return the panel's selection, or the options' original selection when the
' window is not accepted. The constructor copies the options into properties the XAML binds to and
' keeps the unfiltered source in InitialElements. It also defers applying an initial
' multi-selection until the Loaded event.
Imports System.Collections.Generic
Imports System.Windows
Imports ValmeZo.Utils
Imports System.Collections
Imports DevExpress.Xpf.Core
Imports DorsaVel.Paneles
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports ValmeZo

Namespace Paneles
Partial Public Class PanelSeleccionObjeto
    Inherits PanelBase

#Region "Constructor"

    Private Sub New(options As IPanelSeleccionObjetoOptions(Of Object), isMultiSelection As Boolean)
        MyBase.new(options.Title)
        InitializeComponent()
        Me.IsMultiSelection = isMultiSelection

        'Visibility de TextBoxConBoton
        If Not options.ShowFilter Then txtFiltro.Visibility = Visibility.Collapsed
        'Valor seleccionado
        If isMultiSelection = False Then
            ' The single-selection start value is copied only when it is not DBNull.Value;
            ' otherwise Seleccionado stays Nothing.
            If options.SelectedItem IsNot DBNull.Value Then Seleccionado = options.SelectedItem
        Else
            If options.SelectedItems.IsNullOrEmpty = False Then SeleccionInicial = options.SelectedItems
        End If
        'El resto de propiedades
        ItemTemplate = options.ItemTemplate
        InitialElements = options.ItemsSource
        Elementos = options.ItemsSource
        ImageSource = options.ImagePath
        Me.DataContext = New Clon(Me)
        StartSize = options.StartSize
        AcceptIconVisible = False
        CerrarSinPreguntar = True
    End Sub

    Private Sub OnPanelLoaded() Handles Me.Loaded
        ' The Seleccionados setter clears the list's current selection and then adds each initial
        ' item, so the list starts with exactly SeleccionInicial.
        If SeleccionInicial IsNot Nothing Then Seleccionados = SeleccionInicial
    End Sub

#End Region
    '#########################################################################################################
#Region "Propiedades accesibles desde XAML"

    Public Property Seleccionado As Object
        Set(ByVal value As Object)
            _Seleccionado = value
        End Set
        Get
            Return _Seleccionado
        End Get
    End Property
    Private _Seleccionado As Object

    ''' <summary>
    ''' Reads and writes go straight to the list control's SelectedItems; there is no backing field.
    ''' </summary>
    Public Property Seleccionados As IEnumerable
        Set(ByVal value As System.Collections.IEnumerable)
            list.SelectedItems.Clear()
            For Each i In value
                list.SelectedItems.Add(i)
            Next
        End Set
        Get
            Return list.SelectedItems
        End Get
    End Property

    Public Property Elementos As IEnumerable(Of Object)

    Public Property IsMultiSelection As Boolean

    Public Property ImageSource As String

    Public Property ItemTemplate As DataTemplate

    Private ReadOnly InitialElements As IEnumerable(Of Object)
    Private ReadOnly SeleccionInicial As IEnumerable

#End Region
    '#########################################################################################################
#Region "Métodos estáticos de factoría"

    Public Shared Function SeleccionarSingle(Of T)(options As PanelSeleccionObjetoOptions(Of T)) As T
        Dim p As New PanelSeleccionObjeto(options, False)
        If VentanaBase.MostrarVentana(p) Then
            Return p.Seleccionado
        Else
            ' On cancel the caller gets back the same item it passed in.
            Return options.SelectedItem
        End If
    End Function

    Public Shared Function SeleccionarMultiple(Of T)(options As PanelSeleccionObjetoOptions(Of T)) As IEnumerable(Of T)
        Dim p As New PanelSeleccionObjeto(options, True)
        If VentanaBase.MostrarVentana(p) Then
            Return p.Seleccionados.Cast(Of T)
        Else
            Return options.SelectedItems
        End If
    End Function

#End Region
    '#########################################################################################################

#Region "Filtrado"

    Private Sub OnListDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles list.MouseDoubleClick
        ' A double-click accepts only when something is selected, in either single or multiple
        ' mode.
        If Seleccionado IsNot Nothing OrElse Seleccionados.Cast(Of Object).Count > 0 Then Aceptar()
    End Sub

    Public ReadOnly Property FilterCommand As New Comando(AddressOf Filtrar)

    Private Sub TextBox_KeyUp(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles txtFiltro.PreviewKeyUp
        If e.Key = System.Windows.Input.Key.Enter Then Filtrar()
        ' The event is marked handled for every key, not only Enter, so no key-up in the filter
        ' box bubbles further.
        e.Handled = True
    End Sub

    Private Sub Filtrar()
        Dim texto As String = txtFiltro.Text.EmptyIfNull
        If InitialElements IsNot Nothing Then
            ' Each filter runs over the full InitialElements rather than the previous result, as a
            ' case-insensitive substring match on ToString. With "ab", "Cabo" and "AB-1" stay and
            ' "Ba" is dropped; an empty box keeps everything.
            Dim newEls = (From o In InitialElements Where o.ToString.ToUpperInvariant.Contains(texto.ToUpperInvariant)).ToList
            Elementos = newEls
            ' Elementos is an auto-property that raises no change notification itself, so the
            ' bindings are told to refresh here.
            Me.NotifySomePropertiesMightHaveChanged()
        End If

    End Sub

#End Region
    '#########################################################################################################
End Class
End Namespace
