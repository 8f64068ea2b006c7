Imports Sydadex.Sql

<SDL("FOREIGN KEY", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IForeignKey

    Property Name As String

    Property IsNullable As Boolean

    ''' <summary>
    ''' Columnas de origen
    ''' </summary>
    Property ColumnNames As IEnumerable(Of String)

    ''' <summary>
    ''' Tabla destino
    ''' </summary>
    Property ReferencedTableName As String

    ''' <summary>
    ''' Columnas destino
    ''' </summary>
    Property ReferencedColumnNames As IEnumerable(Of String)

    ''' <summary>
    ''' Both rules are free text, not an enum.
    ''' </summary>
    Property UpdateRule As String
    Property DeleteRule As String

End Interface
