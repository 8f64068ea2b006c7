''' <summary>
''' Data-access helpers: one decrypts a connection string, the other returns a column's schema row.
''' </summary>
Public Interface IDataAccessUtilities

    Function DecryptConnectionString(cs As String) As String


    Function GetSchemaRow(column As DataColumn) As DataRow


End Interface
