' Wraps a query column for binding, passing its chart and data-input settings through to the model
' with change notifications. Permission to edit and to reorder is decided by the panel the column
' belongs to. When that panel exists, the constructor subscribes to its QueryUpdated event, and
' Dispose removes the handler under the same check. For columns linked to another column, each
' query update re-announces the value list. Fonts are merged in the order dashboard, panel,
' column.
Imports System.ComponentModel
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Reports

Partial Public Class SydadexQueryColumnViewModel
    Inherits QueryColumnViewModel

    ''' <summary>
    ''' This name resolves to "New SydadexQueryColumnViewModel" and labels the timed constructor
    ''' work below.
    ''' </summary>
    Friend Shared ReadOnly NewSydadexQueryColumnLogName As String = String.Format("New {0}", GetType(SydadexQueryColumnViewModel).Name)

    ''' <summary>
    ''' A single shared command instance serves every view model of this type.
    ''' </summary>
    Private Shared _AbrirDataInputWindowCommand As New Wpf.Comando(AddressOf AbrirDataInputWindow)

    Public Overloads ReadOnly Property Column As SydadexQueryColumn
        Get
            Return DirectCast(MyBase.Column, SydadexQueryColumn)
        End Get
    End Property

    Public Function Query() As SydadexQuery
        Return Column.Query
    End Function

    Public Sub New(ByVal columna As SydadexQueryColumn)
        MyBase.New(columna)
        ' The subscription runs inside LogTime.Log under the name above and happens only when the
        ' column has a panel. Until Dispose removes the handler, the panel's event holds a
        ' reference to this view model.
        Sydadex.Sql.LogTime.Log(NewSydadexQueryColumnLogName, Sub()
                                                        If HayReferenciaAPanel() Then
                                                            AddHandler Query.Panel.QueryUpdated, AddressOf OnPanelQueryUpdated
                                                        End If
                                                    End Sub)
    End Sub

    Private Sub OnPanelQueryUpdated(sender As Object, e As EventArgs)
        ' Only columns whose input is linked to another column refresh their value list; other
        ' input types ignore query updates.
        If DataInputType = ColumnDataInputType.LinkedToColumn Then
            RaisePropertyChanged("ListaValores")
        End If
    End Sub

    Private Function Panel() As DataPanel
        Return Column.Panel()
    End Function

    Private Function HayReferenciaAPanel() As Boolean
        Return Panel() IsNot Nothing
    End Function

    Private Function IsReadOnlyReport() As Boolean
        ' Without a panel the report counts as not read-only, so editing stays allowed.
        Return HayReferenciaAPanel() AndAlso Panel.Dashboard.IsReadOnly
    End Function

    Protected Overrides Function IsReorderAllowed() As Boolean
        ' Without a panel reordering is allowed; otherwise the panel's TablaPermitirOrdenar flag
        ' decides.
        Return Not HayReferenciaAPanel() OrElse Panel.TablaPermitirOrdenar
    End Function

    Protected Overrides Function IsEditAllowed() As Boolean
        Return Not IsReadOnlyReport()
    End Function

    Public Property ChartShowOnSecondaryAxis As Boolean
        Get
            Return Column.ChartShowOnSecondaryAxis
        End Get
        Set(value As Boolean)
            ' The value is written to the model first, so bindings that react to the notification
            ' read the new value.
            Column.ChartShowOnSecondaryAxis = value
            RaisePropertyChanged("ChartShowOnSecondaryAxis")
        End Set
    End Property

    Public Property ChartSerieType As PanelType
        Get
            Return Column.ChartSerieType
        End Get
        Set(value As PanelType)
            Column.ChartSerieType = value
            RaisePropertyChanged("ChartSerieType")
        End Set
    End Property

    Public ReadOnly Property EsColumnaDataInput As Boolean
        Get
            Return Column.EsColumnaDataInput
        End Get
    End Property

    Public Property DataInputType As ColumnDataInputType
        Get
            Return Column.DataInputType
        End Get
        Set(value As ColumnDataInputType)
            Column.DataInputType = value
            ' EsColumnaDataInput is also re-announced because it has no setter of its own, and
            ' bindings would otherwise not refresh it when the input type changes.
            RaiseDataImputPropertiesHaveChanged()
        End Set
    End Property

    Public Overrides ReadOnly Property FontProperties As Common.IFontProperties
        Get
            ' The null-conditional chain yields Nothing for a missing panel or dashboard, so
            ' without a panel the first two sources passed to Combine are Nothing.
            Dim fuentePlantilla = Panel()?.Dashboard?.FontProperties
            Dim fuentePanel = Panel()?.FontProperties
            Dim fuenteColumna = DirectCast(Column, Common.QueryColumn)?.FontProperties

            Return fuentePlantilla.Combine(fuentePanel).Combine(fuenteColumna)
        End Get
    End Property

    Public Shared ReadOnly Property AbrirDataInputWindowCommand As Wpf.Comando
        Get
            Return _AbrirDataInputWindowCommand
        End Get
    End Property

    Public Sub RaiseDataImputPropertiesHaveChanged()
        RaisePropertyChanged("DataInputType")
        RaisePropertyChanged("EsColumnaDataInput")
    End Sub

    Public Overrides Sub Dispose()
        ' The same panel check as in the constructor, so the handler is removed only where it
        ' could have been added.
        If HayReferenciaAPanel() Then
            RemoveHandler Query.Panel.QueryUpdated, AddressOf OnPanelQueryUpdated
        End If
        MyBase.Dispose()
    End Sub

End Class
