' Calendar data store built on Database and bound to a data source when it is constructed. The
' Initialize-marked routine writes a CalendarDeploy row with the current time, the entry
' assembly's version and this type's deploy hash. IsDataModelUpdated compares the newest such
' row's hash with the current one. Calendars are looked up by name or by secret key.
Imports Sydadex.Sql

Public Class CalendarDatabase
    Inherits Database

    Public Sub New(ds As IDataSource)
        MyBase.New
        Connection = ds
    End Sub

#Region "DATABASE"

    <Initialize>
    Public Shared Sub InitializeDatabase(database As Database)
        With database.CreateEntity(Of CalendarDeploy)()
            .Date = DateTime.Now
            .Version = EntryAssembly.AssemblyVersion.ToString
            .DeployHash = DatabaseType.DeployHash
            .AcceptChanges()
        End With
    End Sub

    Public ReadOnly Property IsDataModelUpdated As Boolean
        Get
            ' Takes the newest row by Date, then by DeployCode. When there are no rows the ?.
            ' yields Nothing, and Nothing is also the fallback passed to Try, so either case makes
            ' the property False.
            Dim dim_hash = [Try](Function() GetEntities(Of CalendarDeploy)().OrderByDescending(Function(d) d.Date).ThenByDescending(Function(d) d.DeployCode).FirstOrDefault?.DeployHash, Nothing)
            Return dim_hash IsNot Nothing AndAlso dim_hash = DatabaseType.DeployHash
        End Get
    End Property


    Public Shared ReadOnly Property DatabaseType As DatabaseType
        Get
            Return GetType(CalendarDatabase)
        End Get
    End Property

#End Region

#Region "CALENDERS"

    Public Function GetCalendarByName(name As String) As CalendarEntity
        ' Null becomes empty, and single quotes are doubled so the value can sit inside the quoted
        ' filter literal. SingleOrDefault returns Nothing on no match and throws when several rows
        ' match. The secret-key lookup follows the same rules.
        Return GetEntities(Of CalendarEntity)(String.Format("Name='{0}'", If(name, String.Empty).Replace("'", "''"))).SingleOrDefault
    End Function

    Public Function GetCalendarBySecretKey(key As String) As CalendarEntity
        Return GetEntities(Of CalendarEntity)(String.Format("SecretKey='{0}'", If(key, String.Empty).Replace("'", "''"))).SingleOrDefault
    End Function

#End Region

End Class
