''' <summary>
''' AlterationStatus records whether an object was created, deleted or modified, and
''' CreateOrTableTableType's Descriptions hold the opening words of the SQL statements.
''' </summary>
Public Enum AlterationStatus
    Created
    Deleted
    Modified
End Enum
Public Enum CreateOrTableTableType
    <Sql.Description("CREATE OR ALTER TABLE")>
    CreateOrAlterTable
    <Sql.Description("CREATE TABLE IF NOT EXISTS")>
    CreateIfNotExists
    <Sql.Description("ALTER TABLE")>
    AlterTable
End Enum
