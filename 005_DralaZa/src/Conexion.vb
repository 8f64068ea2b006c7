Imports System.Data.Common

Public MustInherit Class Conexion

    Friend ConInfo As ConexionInfo

    Protected Sub New(ci As ConexionInfo)
        ConInfo = ci
    End Sub

    ''' <summary>
    ''' Picks the provider subclass by exact match on Proveedor. Any other value, including Nothing,
    ''' throws ApplicationException, and ConexionManager.ExecuteNonQuery repeats this same choice.
    ''' </summary>
    Public Shared Function Create(ci As ConexionInfo) As Conexion
        Select Case ci.Proveedor
            Case "ODBC"
                Create = New ConexionODBC(ci)
            Case "OleDB"
                Create = New ConexionOLEDB(ci)
            Case "SqlClient"
                Create = New ConexionSQLServer(ci)
            Case Else
                Throw New ApplicationException("Tecnología no soportada.")
        End Select

    End Function

    Public MustOverride Function NewConnection() As Common.DbConnection

    Public MustOverride Function NewCommand(sql As String, c As Common.DbConnection) As Common.DbCommand

    Public MustOverride Function NewDataAdapter() As Common.DbDataAdapter

    Public MustOverride Function NewDbParameter() As Common.DbParameter

    ''' <summary>
    ''' Opens a connection used only for this call and runs the text as given. ConInfo.Timeout is
    ''' not applied here, so the provider's default command timeout holds.
    ''' </summary>
    Public Function ExecuteNonQuery(commandText As String) As Integer
        Using c = NewConnection()
            c.Open()
            ExecuteNonQuery = NewCommand(commandText, c).ExecuteNonQuery
        End Using
    End Function


    ''' <summary>
    ''' Runs ConInfo.SQL, not an argument. Fill opens the closed connection itself; the Finally
    ''' still closes it if Fill throws.
    ''' </summary>
    Public Function ExecuteQuery() As DataTable
        Dim CN = NewConnection()
        ExecuteQuery = New DataTable("resultado")
        Try
            Dim da = NewDataAdapter()
            da.SelectCommand = NewCommand(ConInfo.SQL, CN)
            da.SelectCommand.CommandTimeout = ConInfo.Timeout
            Dim t = DateTime.Now
            da.Fill(ExecuteQuery)
            ' Only Fill is timed, and CInt rounds to whole seconds: 1.6 s is stored as 2, and 0.4
            ' s as 0.
            ConInfo.TiempoEjecucion = CInt(DateTime.Now.Subtract(t).TotalSeconds)
        Finally
            CN.Close()
        End Try
        ' A MaxRegistros of 0 means no limit. The check runs after every row has been loaded, so a
        ' result that is too large is still fully read before the throw. For example, with a limit
        ' of 100 and 150 rows, the message reports 150 and (100).
        If ExecuteQuery.Rows.Count > ConInfo.MaxRegistros And ConInfo.MaxRegistros <> 0 Then
            Throw New ApplicationException(String.Format("Se ha superado el número máximo de registros permitidos ({1}). La consulta ha devuelto {0} registros. ", ExecuteQuery.Rows.Count, ConInfo.MaxRegistros))
        End If
    End Function

    ''' <summary>
    ''' Either returns True or lets the exception from Open reach the caller, so it never returns
    ''' False.
    ''' </summary>
    Public Function TestConexion() As Boolean
        Dim CN = NewConnection()
        CN.Open()
        CN.Close()
        Return True

    End Function

    Public Function TablasDataTable(nombreCatalogo As String) As DataTable
        Using c = NewConnection()
            c.Open()
            ' An empty catalog becomes Nothing. That skips ChangeDatabase and leaves the catalog
            ' restriction open, so the current database's tables are listed.
            If nombreCatalogo = String.Empty Then nombreCatalogo = Nothing

            If nombreCatalogo IsNot Nothing Then
                c.ChangeDatabase(nombreCatalogo)
            End If
            Return c.GetSchema("TABLES", {nombreCatalogo, Nothing, Nothing})
        End Using
    End Function
    Public Function CamposDataTable(nombreCatalogo As String, nombreEsquema As String, nombreTabla As String) As DataTable
        Using c = NewConnection()
            c.Open()
            If nombreCatalogo = String.Empty Then nombreCatalogo = Nothing
            If nombreEsquema = String.Empty Then nombreEsquema = Nothing

            If nombreCatalogo IsNot Nothing Then
                c.ChangeDatabase(nombreCatalogo)
            End If
            ' The restrictions are catalog, schema, table and column. A Nothing column returns
            ' every column of the table.
            Return c.GetSchema("COLUMNS", {nombreCatalogo, nombreEsquema, nombreTabla, Nothing})
        End Using
    End Function

    ''' <summary>
    ''' Joins the non-empty parts with dots, so ("", "dbo", "Clientes") gives "dbo.Clientes". It
    ''' then reads the key columns from a KeyInfo reader's schema table. Any failure returns an
    ''' empty list, so a table without keys and a failed lookup look the same to Campos.
    ''' </summary>
    Private Function GeTPK(nombreCatalogo As String, nombreEsquema As String, nombreTabla As String) As IEnumerable(Of String)
        Dim name = String.Join(".", {nombreCatalogo, nombreEsquema, nombreTabla}.Where(Function(s) Not String.IsNullOrEmpty(s)))

        Try
            Using CN = NewConnection()
                CN.Open()
                Dim dt = NewCommand("SELECT * FROM " & name, CN).ExecuteReader(CommandBehavior.KeyInfo).GetSchemaTable

                If dt.Columns.Contains("ColumnName") And dt.Columns.Contains("IsKey") Then
                    Return dt.Rows.Cast(Of Object).Where(Function(dr) dr.Item("isKey")).Select(Function(dr) CStr(dr.Item("ColumnName"))).ToList
                Else
                    Return {}
                End If

            End Using
        Catch ex As Exception
            Return {}
        End Try

    End Function

    ''' <summary>
    ''' The first column of the "Databases" schema collection holds the names. If the provider lacks
    ''' that collection, the result is a single-item list from CatalogoPredeterminado, which opens
    ''' another connection.
    ''' </summary>
    Public Function TodosCatalogos() As IEnumerable(Of String)
        Using CN = NewConnection()
            CN.Open()
            Try
                Return CN.GetSchema("Databases").Rows.Cast(Of Object).Select(Function(dr) CType(dr, DataRow)).Select(Function(dr) CStr(dr(0))).ToList
            Catch ex As Exception
                Return {CatalogoPredeterminado()}
            End Try
        End Using

    End Function


    ''' <summary>
    ''' Takes the catalog of the first table in Tablas order, sorted by NombreCompleto. It returns
    ''' Nothing when no tables remain after filtering.
    ''' </summary>
    Public Function CatalogoPredeterminado() As String
        Return Tablas(Nothing).Select(Function(r) r.NombreCatalogo).Distinct.ToList().FirstOrDefault()
    End Function

    Public Function Tablas(nombreCatalogo As String) As IEnumerable(Of TablaRealInfo)
        ' Rows whose TablaRealInfo sets Omitir are dropped before sorting by NombreCompleto.
        Return TablasDataTable(nombreCatalogo).Rows.Cast(Of Object).Select(Function(r) New With {.r = r, .t = New TablaRealInfo(CType(r, DataRow))}).Where(Function(b) Not b.t.Omitir).OrderBy(Function(b) b.t.NombreCompleto).Select(Function(b) b.t).ToArray
    End Function

    Public Function Campos(nombreCatalogo As String, nombreEsquema As String, nombreTabla As String) As IEnumerable(Of CampoRealInfo)
        Dim cs = CamposDataTable(nombreCatalogo, nombreEsquema, nombreTabla).Rows
        ' The key list is fetched once, then handed to every CampoRealInfo so each can mark itself
        ' as part of the primary key.
        Dim primeryKeys = GeTPK(nombreCatalogo, nombreEsquema, nombreTabla)
        Return cs.Cast(Of Object).Select(Function(r) CType(r, DataRow)).Select(Function(r) New With {.r = r, .c = New CampoRealInfo(r, primeryKeys)}).OrderBy(Function(w) w.c.OrdinalPosition).Select(Function(w) w.c).ToList
    End Function

End Class
