namespace Sydadex.Sql {
    /// <summary>SQL flavour that the statements are rendered in.</summary>
    public enum SqlDialect {
        SQLServer,
        Postgres,
        Other,
        /// <summary>No dialect given.</summary>
        NotSet,
        /// <summary>Names of other versions.</summary>
        TransactSql = SQLServer,
        Unknown = NotSet
    }

    /// <summary>Kind of data source, as written in a data-source definition.</summary>
    public enum DataSourceType {
        Generic,
        SydadexServer,
        SqlServer,
        SqlServerFile,
        NamedDatasource
    }

    /// <summary>Kind of a parsed instruction.</summary>
    public enum InstructionType {
        Union,
        Etl,
        Compare,
        Combine,
        Truncate,
        Commit,
        StartTransaction,
        Print,
        Comment,
        If,
        DeclareDatabase,
        DeclareTimeTable,
        InsertValues,
        UpdateSet
    }

    /// <summary>Outcome of an action.</summary>
    public enum ActionResultType {
        Done,
        Info
    }
}

/// <summary>How an ETL statement writes its rows into the destination table.</summary>
internal enum WriteMode {
    Insert,
    Update,
    UpdateAll,
    UpdateHistory,
    Merge,
    MergeAll,
    DeleteInsert,
    TruncateInsert
}

/// <summary>How a load statement bulk-inserts a file into its table.</summary>
internal enum LoadMode {
    BulkInsert,
    DeleteAndBulkInsert,
    TruncateAndBulkInsert
}
