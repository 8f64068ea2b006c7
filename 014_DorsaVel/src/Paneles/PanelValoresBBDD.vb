' Shows the rows from a data source in a grid window and lets the user pick one. The shared
' Mostrar overloads build a panel from a table, a query string or a catalog and show it modally.
' They return the chosen DataRow, or Nothing when the window is not accepted. MostrarNoModal shows
' the panel without returning anything. The grid is refreshed from the connection when the panel
' loads.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports Sydadex.Sql.Extensiones

Namespace Paneles
Partial Public Class PanelValores
    Inherits PanelBase


    Private Sub New(conn As IDataSource, sydadexSql As String, Optional maxRows As Integer = 1000000)
        MyBase.New(Literals.TableValues)
        InitializeComponent()
        StartSize = New Size(900, 650)

        Me.Connection = conn
        Me.MaxRows = maxRows
        MostrarBtnCancelar = False
        BtnAceptarSoloCierra = True
        CerrarSinPreguntar = True

        Me.SydadexSql = sydadexSql

        ' Created after Connection, MaxRows and SydadexSql are set, because the XAML reads them
        ' through it.
        Me.DataContext = New Clon(Me)
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so p.SelectedRow is resolved late-bound at run time.
    ''' </summary>
    Private Shared Function Mostrar(p As Object) As DataRow
        If VentanaBase.MostrarVentana(p) Then
            Return p.SelectedRow
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function Mostrar(conn As IDataSource, tabla As TablaInfo) As DataRow
        ' The table's full name is spliced into a SELECT * text, and the default limit of 1000000
        ' rows is passed.
        Return Mostrar(New PanelValores(conn, $"SELECT * from {tabla.NombreCompleto}", 1000000))
    End Function

    Public Shared Function Mostrar(conn As IDataSource, tabla As TablaInfo, maxRows As Integer) As DataRow
        Return Mostrar(New PanelValores(conn, $"SELECT * from {tabla.NombreCompleto}", maxRows))
    End Function

    Public Shared Function Mostrar(conn As IDataSource, sydadexSql As String) As DataRow
        Return Mostrar(New PanelValores(conn, sydadexSql, 1000000))
    End Function

    Public Shared Function Mostrar(cat As ICommonCatalog, sydadexSql As String) As DataRow
        ' The catalog must also be an ICatalog, or CType throws InvalidCastException. Its Parse
        ' result becomes the query text given to the panel, together with the catalog's data
        ' source.
        Return Mostrar(New PanelValores(CType(cat, ICatalog).DataSource, CType(cat, ICatalog).Parse(sydadexSql, Nothing), 1000000))
    End Function

    Public Shared Sub MostrarNoModal(conn As IDataSource, sydadexSql As String)
        VentanaBase.MostrarVentanaNoModal(New PanelValores(conn, sydadexSql, 1000000))
    End Sub

    Public Property MaxRows As Integer

    Public Property Connection As IDataSource

    Public Property SydadexSql As String
    Public ReadOnly Property SelectedRow As DataRow
        Get
            ' Returns Nothing when no row is selected or when the selected item is not a
            ' DataRowView.
            Return TryCast(valores.SelectedItem, DataRowView)?.Row
        End Get
    End Property

    ''' <summary>
    ''' With no connection the user is warned and the grid is never refreshed, so the window stays
    ''' without rows.
    ''' </summary>
    Private Sub PanelBase_Loaded(sender As Object, e As RoutedEventArgs)
        If Connection Is Nothing Then
            UserInteraction.BoxWarning(Literals.ThereIsNoEstablishedConnectionAtThisTime)
            Exit Sub
        End If

        valores.Actualizar()

    End Sub
End Class
End Namespace
