using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>
    /// A catalogue of the dashboard programs: its data source, tables, joins between them, business
    /// items and who may read it. Its SELECTs are parsed through <see cref="ExtensionesDeCatalogo"/>.
    /// </summary>
    public interface ICatalog {
        string Guid { get; set; }
        string Name { get; set; }
        IDataSource DataSource { get; set; }
        IEnumerable<IBusinessItem> Items { get; set; }
        List<ITable> Tables { get; set; }
        List<IJoin> Joins { get; set; }
        IEnumerable<ISnowflake> Snowflakes { get; set; }
        IEnumerable<IAuthorization> Authorizations { get; set; }
    }

    /// <summary>A table of a catalogue, named by its alias within it.</summary>
    public interface ITable {
        string TableName { get; set; }
        string TableAlias { get; set; }
        ICatalog Catalog { get; set; }
        /// <summary>Alias of the table that holds its details, if any.</summary>
        string DetailTableAlias { get; set; }
        /// <summary>Aliases of the tables always joined with it.</summary>
        IEnumerable<string> AdditionalTables { get; set; }
        /// <summary>Condition its rows always meet.</summary>
        IExpression WhereClause { get; set; }
        int RowsCount { get; set; }
        bool IsTimeTable { get; set; }
        string YearColumn { get; set; }
        string QuarterColumn { get; set; }
        string MonthColumn { get; set; }
        IEnumerable<string> OrderColumns { get; set; }
    }

    /// <summary>
    /// A join of a catalogue, from its first table to its second: on a predicate, or on columns of
    /// the same names (USING).
    /// </summary>
    public interface IJoin {
        JoinType JoinType { get; set; }
        ICatalog Catalog { get; set; }
        IExpression Predicate { get; set; }
        IEnumerable<string> UsingColumnsTable1 { get; set; }
        IEnumerable<string> UsingColumnsTable2 { get; set; }
        ITable Table1();
        ITable Table2();
    }

    /// <summary>A business item of a catalogue (dimension, indicator, filter or folder of them).</summary>
    public interface IBusinessItem {
        string Guid { get; set; }
        string Name { get; set; }
        IEnumerable<IBusinessItem> Items { get; set; }
    }

    /// <summary>A snowflake of a catalogue: a central table with the tables joined around it.</summary>
    public interface ISnowflake {
    }

    /// <summary>What a user or group (or "*" for all, "?" for anonymous) may do.</summary>
    public interface IAuthorization {
        string UserName { get; set; }
        AccessType Access { get; set; }
    }

    /// <summary>An authorization as written in catalogues, files and pages.</summary>
    public class Authorization : IAuthorization {
        public string UserName { get; set; }
        public AccessType Access { get; set; }
    }

    public enum AccessType {
        NoAccess,
        Read,
        Write,
        ReadWrite
    }

    public enum JoinType {
        Inner,
        Left,
        Right,
        RightJoin = Right,
        SelfReferenced
    }

    public enum JoinSubType {
        None,
        Transitive,
        Reflexive
    }

    /// <summary>
    /// The join tree of a SELECT: a table, the join that reaches it from its parent (none at the
    /// root) and the tables reached from it.
    /// </summary>
    public interface IDiagram {
        ITable Table { get; }
        IJoin Join { get; }
        IEnumerable<IDiagram> Paths { get; }
    }

    /// <summary>One of the SELECTs over a single group of tables that a SELECT is split into.</summary>
    public interface IAtomicQuery {
        string Name { get; }
        string SydadexSql();
    }
}
