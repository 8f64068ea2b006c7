' Read-only entity view of a deployment record: its code, date, version and deploy hash.
Imports Sydadex.Sql

Public Interface ICalendarDeploy
    Inherits IEntity

    ReadOnly Property DeployCode As Integer
    ReadOnly Property [Date] As DateTime
    ReadOnly Property Version As String
    ReadOnly Property DeployHash As String

End Interface
