Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles

    ''' <summary>Asks the value of each parameter that has none, then hands them to what uses them.</summary>
    Public Class PanelConfigurarParametros

        Public Shared Sub ShowIfNeeded(dependent As IParameterDependent, parameters As IEnumerable(Of Parameter), catalog As ICommonCatalog)
            For Each parameter In parameters.Where(Function(p) p.Value Is Nothing).ToList
                Dim value = PanelCampoTexto.PreguntarTexto(parameter.Key, Common.Language.Literals.Parameters)
                If value Is Nothing Then Return
                parameter.Value = New SydadexExpression(value)
            Next
            dependent.UpdateParameters(parameters)
        End Sub

    End Class

    ''' <summary>The global options, opened at one of their pages.</summary>
    Public Class PanelGlobalOptions

        ''' <summary>The registered servers page adds a server to the configuration.</summary>
        Public Shared Sub Show(view As PanelGlobalOptionsViews)
            If view = PanelGlobalOptionsViews.RegisteredServers Then
                Dim servers = Config.Common.Servers.EmptyIfNull.ToList
                If PanelRegisteredServer.CreateNewRegisteredServer(servers) Then
                    Config.Common.Servers = servers
                    Config.Common.Save()
                End If
            End If
        End Sub

    End Class

    ''' <summary>A user's own business item: its name and, unless it is a folder, its formula.</summary>
    Public Class PanelUserBusinessItemProperties

        Public Shared Function EditUserBusinessItem(item As IBusinessItem, dashboard As Object) As Boolean
            Dim name = PanelCampoTexto.PreguntarTexto(Common.Language.Literals.ChangeName, Common.Language.Literals.ChangeName, If(item.Name, ""))
            If String.IsNullOrEmpty(name) Then Return False
            Dim commonItem = TryCast(item, ICommonBusinessItem)
            If commonItem IsNot Nothing AndAlso Not item.EsCarpeta() Then
                Dim formula = PanelCampoTexto.PreguntarTexto(Common.Language.Literals.Formula, Common.Language.Literals.Formula, If(commonItem.Definition?.SydadexSql(), ""))
                If formula Is Nothing Then Return False
                commonItem.Definition = formula.TryToExpression(commonItem.Catalog)
            End If
            item.Name = name
            Return True
        End Function

    End Class

    ''' <summary>A new cube is given the file it is kept in.</summary>
    Public Class PanelCubeProperties

        Public Shared Function NewCube(cube As Cube) As Boolean
            Dim file = SaveFileDialog.SelectFile(New SaveFileDialogOptions With {.Extensions = {FileExtensions.cube}})
            If file Is Nothing Then Return False
            cube.CubeLocation = New FileLocation(file)
            Return True
        End Function

    End Class

End Namespace

Namespace Controls

    Public Module ExtensionesDePanelAbrir

        ''' <summary>Each time the panel shows, its recent files are listed again as they now stand (pinned or not).</summary>
        Public Sub RegisterLoadedEvent(Of T As RecentFile)(panel As IOpenPanel(Of T))
            AddHandler DirectCast(panel, FrameworkElement).Loaded, Sub() If panel.RecentFileCollection IsNot Nothing Then CollectionViewSource.GetDefaultView(panel.RecentFileCollection).Refresh()
        End Sub

    End Module

End Namespace
