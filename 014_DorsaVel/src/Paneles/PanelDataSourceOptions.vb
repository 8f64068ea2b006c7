' Holds options for a data source panel; the constructor fills the offered types from
' AllDataSourceTypes, which turns the IDataSource creator classes into a list.
Imports ValmeZo.ExtensionesDeType
Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles
Public Class PanelDataSourceOptions

  Public Property DefaultValue As IDataSource
  Public Property IsNamedDataSource As Boolean
  Public Property AvailableDataSourceTypes As IEnumerable(Of Type)

  Sub New()
    AvailableDataSourceTypes = AllDataSourceTypes()
  End Sub

  Public Shared Function AllDataSourceTypes() As IEnumerable(Of Type)
    Return GetType(IDataSource).CreatorClasses.ToList()
  End Function

End Class
End Namespace
