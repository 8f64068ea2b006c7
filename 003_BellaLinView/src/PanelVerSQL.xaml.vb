' A panel that shows a logged query's Sydadex SQL beside the SQL it produced, using the log's
' catalog. A command runs a check on each join in the diagram. On load, the panel switches to the
' diagram view and raises change notifications so bindings on Vista refresh.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Controls
Imports DorsaVel.Paneles
Imports ObviDex

Public Class PanelVerSQL
    Inherits PanelBase

    Public Property Vista As VistasEditorSql
    Public Property Catalog As ICommonCatalog

    Public ReadOnly Property CheckJoinsCommand As Comando

    ''' <summary>
    ''' Shows the Sydadex SQL of a query's run and the SQL it became, over the run's catalog.
    ''' </summary>
    Public Sub New(log As LogQuery)
        MyBase.New(Common.Language.Literals.ShowSql)
        InitializeComponent()
        ' With a Nothing log, the catalog and both texts are left empty.
        Catalog = log?.Catalog
        sydadexSQL.Text = log?.SydadexSql
        SQL.Text = log?.SQL
        CheckJoinsCommand = New Comando(AddressOf CheckJoins)
        DataContext = New Clon(Me)
    End Sub

#Region "CheckJoins"

    ''' <summary>
    ''' Does nothing when the diagram has no joins; otherwise each join runs its own Verificar.
    ''' </summary>
    Private Sub CheckJoins()
        If Not Diagram.Joins.IsNullOrEmpty Then
            For Each j In Diagram.Joins
                j.Verificar()
            Next
        End If
    End Sub

#End Region

    Private Sub PanelBase_Loaded(sender As Object, e As RoutedEventArgs)
        Vista = VistasEditorSql.Diagram
        ' Vista has no change notification of its own, so bindings are told to re-read.
        Me.NotifySomePropertiesMightHaveChanged
    End Sub
End Class
