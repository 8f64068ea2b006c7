' A dialog for choosing and editing a data source connection, optionally under a name. The
' constructor picks an editor control from the starting data source's runtime type and places it
' in DataSourceControlContainer. DataSourceControl and DataSource always read through that
' container's content. On accept, GuardarCambios checks the name and saves the editor's view
' model. Select and CrearNuevoNamedDataSource then read DataSource off the closed panel.
Imports System.ComponentModel
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Config
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel.Controls

Namespace Paneles
  Partial Public Class PanelDataSource

    ''' <summary>
    ''' Swaps the group's items for its current DataContext, cast as a bar item. A Nothing context
    ''' leaves the group empty.
    ''' </summary>
    Private Sub RibbonPageGroup_DataContextChanged(sender As Object, e As DependencyPropertyChangedEventArgs)
      Dim dprg = DirectCast(sender, DevExpress.Xpf.Ribbon.RibbonPageGroup)
      dprg.Items.Clear()
      If dprg.DataContext IsNot Nothing Then dprg.Items.Add(DirectCast(dprg.DataContext, DevExpress.Xpf.Bars.IBarItem))
    End Sub

    Property EsNamedDataSource As Boolean
    Property TipoConexionSeleccionado As Type
    Property AvailableDatasourceTypes As IEnumerable(Of Type)
    Property DataSourceName As String
    Property EsNamedDataSourceEspecifico As Boolean

    ReadOnly Property ShowNameField As Boolean
      Get
        Return EsNamedDataSource
      End Get
    End Property

    ''' <summary>
    ''' Nothing when the container holds anything other than a DataSourceBaseControl, which makes
    ''' DataSource Nothing as well.
    ''' </summary>
    ReadOnly Property DataSourceControl As DataSourceBaseControl
      Get
        Return TryCast(DataSourceControlContainer.Content, DataSourceBaseControl)
      End Get
    End Property

    ReadOnly Property DataSource As IDataSource
      Get
        Return DataSourceControl?.DataSource
      End Get
    End Property

    Private Sub New(options As PanelDataSourceOptions)
      MyBase.New(Literals.ConfigureConnection)
      AvailableDatasourceTypes = options.AvailableDataSourceTypes
      EsNamedDataSource = options.IsNamedDataSource

      ' With no DefaultValue in the options, a new SQL Server source is used, so the editor still
      ' has something to show.
      Dim ds = options.DefaultValue.IfIsNull(New DatasourceSqlServer)
      DataSourceName = ds.Name
      TipoConexionSeleccionado = ds?.GetType()
      Me.DataContext = New Clon(Me)
      InitializeComponent()
      ' The editor is built before the data source is assigned to it, so the assignment lands on
      ' the control that the container now holds.
      If TipoConexionSeleccionado IsNot Nothing Then
        DataSourceControlContainer.Content = NewDataSourceControl(TipoConexionSeleccionado)
        DataSourceControl.DataSource = ds
      End If
      If EsNamedDataSource Then
        StartSize = New Size(520, 395)
      Else
        StartSize = New Size(600, 500)
      End If
      IsHeightSizable = False
      IsWidthSizable = False
      AcceptIconVisible = False
      CerrarSinPreguntar = True
    End Sub

    ''' <summary>The editor of a kind of data source.</summary>
    Private Shared Function NewDataSourceControl(tipo As Type) As DataSourceBaseControl
      ' Types are matched exactly with Is, so a subclass of these types, or any other type, gets
      ' the SQL Server editor.
      If tipo Is GetType(DatasourceSqlServerFile) Then Return New SqlServerFileDatasourceControl
      If tipo Is GetType(DatasourceGeneric) Then Return New GenericDatasourceControl
      Return New SqlServerDatasourceControl
    End Function

    Overloads Shared Function AllDataSourceTypes() As IEnumerable(Of Type)
      Return GetType(IDataSource).CreatorClasses().ToList
    End Function

    Property TestConnectionCommand As New Comando(Sub() Me.TestConnection())

    Sub TestConnection()
      DataSourceControl.TestConnection()
    End Sub

    ''' <summary>
    ''' For a named source an empty name stops the save, returning False before the editor's model
    ''' is saved. Otherwise the name is copied onto the data source first.
    ''' </summary>
    Public Overrides Function GuardarCambios() As Boolean
      If EsNamedDataSource Then
        If String.IsNullOrEmpty(DataSourceName) Then
          UserInteraction.Box(YouMustSpecifyConnectionName)
          Return False
        End If
        DataSource.Name = DataSourceName
      End If
      DirectCast(DataSourceControl.DataContext, IViewModel).SaveModel()
      Return True
    End Function

    Public Overloads Shared Sub CrearNuevoNamedDataSource(nombre As String)
      Dim panel = New PanelDataSource(New PanelDataSourceOptions With
         {.DefaultValue = New DatasourceSqlServer,
         .IsNamedDataSource = True})
      ' Set after construction because the constructor overwrites DataSourceName with the default
      ' source's name. The notify call then pushes these values to the bindings.
      panel.DataSourceName = nombre
      panel.EsNamedDataSourceEspecifico = True
      panel.NotifySomePropertiesMightHaveChanged()
      If VentanaBase.MostrarVentana(panel) Then Config.Common.AddConnection(panel.DataSource)
    End Sub

    Public Overloads Shared Function [Select](options As PanelDataSourceOptions) As IDataSource
      Dim panel = New PanelDataSource(options)
      If VentanaBase.MostrarVentana(panel) Then
        Return panel.DataSource
      End If
      ' On cancel the caller gets back whatever it passed in, even Nothing, not the fallback
      ' source the editor showed.
      Return options.DefaultValue
    End Function

  End Class

End Namespace
