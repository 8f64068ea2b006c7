using System.Collections.Generic;
using System.IO;

namespace Sydadex.Sql {
    /// <summary>A catalogue: the tables and relations that SELECTs of the Sydadex SQL language join through.</summary>
    public interface ICatalogo {
        string Name { get; }
        IEnumerable<IRelacion> Relaciones { get; }
    }

    /// <summary>A table of a catalogue.</summary>
    public interface ITabla {
        string Name { get; set; }
        string Alias { get; set; }
        string NombreCompleto { get; }
        string NombreAlias { get; }
        IEnumerable<string> Campos { get; set; }
        ITabla TablaDetalle { get; set; }
        string WhereAdicional { get; set; }
        int NumRegistros { get; set; }
        bool EsTablaTiempo { get; set; }
        string CampoYear { get; set; }
        string CampoMonth { get; set; }
        string CampoQuarter { get; set; }
        IEnumerable<string> CamposOrderBy { get; set; }
        IEnumerable<ITabla> TablasAdicionales();
    }

    /// <summary>A relation (join) between two tables of a catalogue.</summary>
    public interface IRelacion {
        ITabla Tabla1();
        ITabla Tabla2();
        string ClausulaWhere { get; }
        string TipoRelacion();
    }

    /// <summary>A business object of a catalogue (dimension, indicator, filter or folder).</summary>
    public interface IObjeto {
        ICatalogo Catalogo { get; set; }
        ObjectType ObjectType { get; set; }
        int ID { get; set; }
        string SQL { get; set; }
        string DataTypeSql { get; set; }
        string NombreCorto { get; set; }
        string NombreETL { get; set; }
        bool HasListOfValues { get; set; }
        string Identificador { get; set; }
        IEnumerable<IObjeto> Contents { get; set; }
        string Formato { get; set; }
    }

    /// <summary>A piece of Sydadex SQL that can be written back as Sydadex SQL, over the catalogue it is read in.</summary>
    public interface IExpression {
        string SydadexSql();
        ICatalog Catalog { get; set; }
        FilterType FilterType { get; set; }
    }

    /// <summary>An expression whose value, once evaluated, is of type T.</summary>
    public interface IExpression<T> : IExpression {
    }

    /// <summary>One predicate of a filter.</summary>
    public interface IPredicateBase {
    }

    /// <summary>Predicates joined by AND or OR.</summary>
    public interface IMultiPredicate : IPredicateBase, IExpression {
        bool IsAnd { get; set; }
        IEnumerable<IPredicateBase> Predicates { get; set; }
    }

    /// <summary>A SELECT of the Sydadex SQL language.</summary>
    public interface ISydadexConsulta : IExpression {
        IEnumerable<ISydadexColumn> Columns { get; set; }
        ICatalogo Database { get; set; }
        Dictionary<string, object> Tags { get; }
        IMultiPredicate Predicates { get; set; }
        string Name { get; set; }
        IEnumerable<string> CamposPK();
    }

    /// <summary>A column of a SELECT.</summary>
    public interface ISydadexColumn {
        string Alias { get; set; }
        IExpression Expression { get; set; }
        string Formato { get; set; }
        Dictionary<string, object> Tags { get; }
        ISydadexConsulta Query { get; }
    }

    /// <summary>A parsed instruction of a script: it renders to SQL sentences.</summary>
    public interface IInstruccion {
        InstructionType Type { get; }
        string SQL();
        IEnumerable<string> SentenciasSQL();
        IEnumerable<IInstruccion> SubInstrucciones();
    }

    /// <summary>A named SQL sentence ready to run.</summary>
    public interface ISql {
        string Nombre { get; set; }
        string SQL();
    }

    /// <summary>A text substitution applied to scripts before they are parsed.</summary>
    public interface IReplacement {
        string Replace(string text);
    }

    /// <summary>A declared tree of files: a file pattern or a named box of them.</summary>
    public interface IFilesTree {
        string Name { get; }
        IEnumerable<IFilesTree> Items { get; }
        IEnumerable<FileInfo> Files { get; }
    }

    /// <summary>A data source that statements read from or write to.</summary>
    public interface IDataSource {
        string Name { get; set; }
        SqlDialect Dialect { get; set; }
        DataSourceType Type { get; set; }
        string ConnectionString { get; }
    }

    /// <summary>Kind of a business object.</summary>
    public enum ObjectType {
        None,
        Folder
    }

    /// <summary>How filter predicates are joined.</summary>
    public enum TiposUnionFiltros {
        AND,
        OR
    }

    /// <summary>Comparison operator of a filter predicate.</summary>
    public enum TiposOperador {
        Igual,
        Distinto,
        MayorQue,
        MayorOIgualQue,
        MenorQue,
        MenorOIgualQue,
        Contiene,
        NoContiene,
        ComienzaPor,
        NoComienzaPor,
        TerminaEn,
        NoTerminaEn
    }
}
