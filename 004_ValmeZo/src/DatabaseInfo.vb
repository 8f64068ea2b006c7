' Wraps a data source and dialect, opening connections on demand to name the database and to list
' its tables and views. The table list is read once and cached until ForgetTables clears it, and
' EsquemaInfo instances share that cache through their DatabaseInfo.
Imports System.Data.Common
Imports Sydadex.Sql.Tablas


Public Class DatabaseInfo
  Public Property Nombre As String
  Public ReadOnly DataSource As Sydadex.Sql.IDataSource
  Public ReadOnly Property Dialect As Sydadex.Sql.SqlDialect
  Public Sub New(cat As Sydadex.Sql.ICatalog)
    Me.New(cat.DataSource, cat.Dialect)
  End Sub
  Public Sub New(ds As Sydadex.Sql.IDataSource, dialect As Sql.SqlDialect)
    DataSource = ds
    Me._Dialect = dialect
    Using cnn = NuevaConexion()

      Dim connection = cnn.Connection
      If String.IsNullOrEmpty(connection.Database) Then
        Nombre = connection.DataSource
      Else
        Nombre = connection.Database
      End If
      connection.Close()
      connection.Dispose()
    End Using
  End Sub

  Public Function NuevaConexion() As ValmeZo.Conexion
    Return DataSource.GetConnection
  End Function

  Private _Tablas As IEnumerable(Of TablaInfo)

  Public Sub ForgetTables()
    Me._Tablas = Nothing
  End Sub

  Public ReadOnly Property Tablas As IEnumerable(Of TablaInfo)
    Get
      If Me._Tablas Is Nothing Then
        Try

#Disable Warning BC42016
          Using connection = Me.NuevaConexion
#Enable Warning BC42016
            Dim s = connection.Connection.Database
            ' An empty database name becomes Nothing, so it is neither switched to nor passed as a
            ' restriction to GetSchema.
            If s = String.Empty Then s = Nothing
            If s IsNot Nothing Then
              connection.Connection.ChangeDatabase(s)
            End If
            Dim tables = connection.Connection.GetSchema("TABLES", New String() {s, Nothing, Nothing})
            Dim views = connection.Connection.GetSchema("VIEWS", New String() {s, Nothing, Nothing})

            'Aunque haya fields, no los uso en la base de datos, ya que en redshift no van bien.
            Dim nombres = New List(Of TablaInfo)
            For Each dt In {tables, views}
              ' Tables and views are each sorted by NombreCompleto on their own, so all tables
              ' come before all views rather than forming one sorted list.
              nombres.AddRange((From r As Object In dt.Rows
                                Let t = New TablaInfo(Me, CType(r, DataRow))
                                Where Not t.Omitir
                                Order By t.NombreCompleto
                                Select t))
            Next
            Me._Tablas = nombres
          End Using
        Catch ex As Exception
          ex.ExcepcionSilenciosa
          ' The failure is not cached, so the next read of Tablas retries the schema query.
          Return {}
        End Try
      End If
      Return _Tablas
    End Get
  End Property
  Public Function Esquemas() As IEnumerable(Of EsquemaInfo)
    ' Schema names keep their first-seen order; the Select is lazy, so each enumeration builds new
    ' EsquemaInfo objects and triggers the table load if the cache is empty.
    Return (From t In Tablas Select t.NombreEsquema).Distinct.ToList.Select(Function(s) New EsquemaInfo(Me, s))

  End Function

End Class
