' Views one schema of a DatabaseInfo by filtering its shared table cache by name; ForgetTables
' clears that cache for every schema of the database.
Imports Sydadex.Sql.Tablas


Public Class EsquemaInfo
  Friend DatabaseInfo As DatabaseInfo
  Public Property Nombre As String
  Public Sub New(db As DatabaseInfo, nombreEsquema As String)
    DatabaseInfo = db
    Me.Nombre = nombreEsquema
  End Sub
  Public ReadOnly Property Tablas As IEnumerable(Of TablaInfo)
    Get
      Return DatabaseInfo.Tablas.Where(Function(t) t.NombreEsquema = Nombre).ToList
    End Get
  End Property
  Public Sub ForgetTables()
    DatabaseInfo.ForgetTables()
  End Sub
End Class
