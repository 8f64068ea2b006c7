Imports System.Data.SqlClient

Namespace dsSchemaTableAdapters

    ''' <summary>
    ''' Fills dsSchema.A_COLUMNS with the columns of the database's tables (INFORMATION_SCHEMA.COLUMNS plus IS_IDENTITY).
    ''' </summary>
    Public Class A_COLUMNSTableAdapter
        ''' <summary>
        ''' Must be set before Fill, since Rellenar hands it straight to the SqlDataAdapter.
        ''' </summary>
        Public Property Connection As SqlConnection

        ''' <summary>
        ''' The join to TABLES with TABLE_TYPE = 'BASE TABLE' leaves out the columns of views.
        ''' IS_IDENTITY comes from COLUMNPROPERTY on the schema and table names, each passed through
        ''' QUOTENAME so names holding dots or brackets still resolve. Returns the row count that
        ''' Fill reports.
        ''' </summary>
        Public Function Fill(ByVal dataTable As dsSchema.A_COLUMNSDataTable) As Integer
            Return Rellenar(Connection, "SELECT c.*, COLUMNPROPERTY(OBJECT_ID(QUOTENAME(c.TABLE_SCHEMA) + '.' + QUOTENAME(c.TABLE_NAME)), c.COLUMN_NAME, 'IsIdentity') AS IS_IDENTITY " &
                                        "FROM INFORMATION_SCHEMA.COLUMNS c INNER JOIN INFORMATION_SCHEMA.TABLES t " &
                                        "ON t.TABLE_SCHEMA = c.TABLE_SCHEMA AND t.TABLE_NAME = c.TABLE_NAME AND t.TABLE_TYPE = 'BASE TABLE'", dataTable)
        End Function

        ''' <summary>
        ''' Shared by both adapters. SqlDataAdapter.Fill opens a closed connection itself and closes
        ''' it again afterwards, while an open one is left open.
        ''' </summary>
        Friend Shared Function Rellenar(cn As SqlConnection, sql As String, dataTable As DataTable) As Integer
            Using da As New SqlDataAdapter(sql, cn)
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Fills dsSchema.A_CONSTRAINTS: each constraint of INFORMATION_SCHEMA.TABLE_CONSTRAINTS with each of its
    ''' columns (KEY_COLUMN_USAGE, whose table is TABLE2_*).
    ''' </summary>
    Public Class A_CONSTRAINTSTableAdapter
        Public Property Connection As SqlConnection

        Public Function Fill(ByVal dataTable As dsSchema.A_CONSTRAINTSDataTable) As Integer
            ' One row per constraint column, so a two-column key gives two rows told apart by
            ' ORDINAL_POSITION. Constraints with no KEY_COLUMN_USAGE rows drop out through the
            ' inner join. The key table's columns are renamed TABLE2_* so they do not clash with
            ' the TABLE_* columns of tc.*.
            Return A_COLUMNSTableAdapter.Rellenar(Connection, "SELECT tc.*, k.TABLE_CATALOG AS TABLE2_CATALOG, k.TABLE_SCHEMA AS TABLE2_SCHEMA, k.TABLE_NAME AS TABLE2_NAME, k.COLUMN_NAME, k.ORDINAL_POSITION " &
                                        "FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS tc INNER JOIN INFORMATION_SCHEMA.KEY_COLUMN_USAGE k " &
                                        "ON k.CONSTRAINT_SCHEMA = tc.CONSTRAINT_SCHEMA AND k.CONSTRAINT_NAME = tc.CONSTRAINT_NAME", dataTable)
        End Function
    End Class

End Namespace
