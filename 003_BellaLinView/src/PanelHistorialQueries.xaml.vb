' Shows logged queries in a grid dialog that has no accept or cancel button and closes without
' asking. Double-clicking a row opens the selected query's SQL in its own window.
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Paneles
Imports Sydadex.Sql
Imports DevExpress.Xpf.Grid

Partial Public Class PanelHistorialQueries
    Inherits PanelBase

    Public Sub New(logs As IEnumerable(Of LogQuery))
        MyBase.New(Common.Language.Literals.QueriesHistory)
        InitializeComponent()
        ' The caller must pass an actual List(Of LogQuery), because this direct cast throws for
        ' any other enumerable.
        _Logs = CType(logs, List(Of LogQuery))
        DataContext = New Wpf.Clon(Me)
        StartSize = New Size(800, 500)
        AcceptIconVisible = False

        MostrarBtnCancelar = False
        CerrarSinPreguntar = True
    End Sub


    Private Sub TableView_RowDoubleClick(sender As Object, e As DevExpress.Xpf.Grid.RowDoubleClickEventArgs)
        ' Opens whatever row the grid has selected, which is the row that was just double-clicked.
        VentanaBase.MostrarVentana(New PanelVerSQL(CType(GridControl.SelectedItem, LogQuery)))
    End Sub

    Private ReadOnly _Logs As List(Of LogQuery)

    Public ReadOnly Property Logs As List(Of LogQuery)
        Get
            Return _Logs
        End Get
    End Property

End Class
