// Keywords and texts of the SQL that the statements write. In namespace Sydadex so that the
// files of Sydadex.Sql find it and Microsoft.VisualBasic.Strings stays unambiguous elsewhere.
namespace Sydadex
{
    internal static class Strings
    {
        public const string AS = "AS";
        public const string AS_TABLE = "AS TABLE";
        public const string BEGIN = "BEGIN";
        public const string END = "END";
        public const string DECLARE = "DECLARE";
        public const string DISTINCT = "DISTINCT ";
        public const string IF = "IF ";
        public const string SELECT = "SELECT ";
        public const string SPACE = " ";
        public const string VALUE = "VALUE";
        public const string LIST_SEPARATOR = ", ";
        /// <summary>Columns {0} of the rows of {1} that meet {2}.</summary>
        public const string CLAUSE_SELECT_SQL_S_IN_T_ST_S = "SELECT {0} FROM {1} WHERE {2}";
        /// <summary>Insert into table {0}, columns {1}.</summary>
        public const string CLAUSE_CHUNK_INSERT_INTO_S_COLUMNS_S = "INSERT INTO {0} ({1})";
        public const string OBJECT_X_HAS_ALREADY_BEEN_DECLARED = "El objeto {0} ya fue declarado.";
        /// <summary>Parameter names of the Tokenizer.</summary>
        public const string ITERATOR = "iter";
        public const string AUTOMATA = "m";
    }
}
