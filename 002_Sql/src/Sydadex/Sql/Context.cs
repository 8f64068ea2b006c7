/*
 * Holds the state that one translation session shares: the SQL dialect, the replacement rules,
 * strategies, declared tables, loggers, temp-table declarations, catalogs and file trees. Every
 * constructor creates these empty before it loads anything. Scripts given as text, a file or a
 * list of files go through NodeBuilder in ParseFromSource, which turns the parser's end state into
 * a Programa bound to this context or into an exception. File text passes through
 * AplicarSustituciones before parsing, so Sustituciones must be set before a file is read. The
 * public Parse methods then render a whole program, or one sentence, back to SQL text.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql {
    public partial class Context {
        /// <summary>
        /// Every constructor sets this to SQLServer before anything else runs.
        /// </summary>
        private SqlDialect sqlDialect;
        /// <summary>
        /// Rules that AplicarSustituciones applies to file text; when this is null, text goes to
        /// the parser unchanged.
        /// </summary>
        private IEnumerable<IReplacement> replacements;
        /// <summary>
        /// Keyed by Strategy.Key, so two strategies with the same key make Dictionary.Add throw
        /// ArgumentException in the first constructor.
        /// </summary>
        private Dictionary<string, Strategy> strategies;
        private Dictionary<string, DeclareTableStm> declaredTables;
        private Dictionary<string, Logger> loggers;
        /// <summary>
        /// Read through GetTableDeclarations and written through SetNamedDataSources.
        /// </summary>
        private Dictionary<string, TempTableDeclaration> namedDataSources;
        /// <summary>
        /// Read-only reference, so the list object stays the same for the life of the context; only
        /// its contents change.
        /// </summary>
        private readonly List<ICatalogo> catalogs;
        /// <summary>
        /// Trees registered through FileTree(tree) and looked up by name in FileTree(key);
        /// DeclaratedFile filters this list.
        /// </summary>
        private readonly List<TermExpression> fileTrees;
        /// <summary>
        /// Set only by the two constructors that load a single file.
        /// </summary>
        private readonly FileInfo sourceFile;
        /// <summary>
        /// Backing delegates for the two events, changed only inside the synchronized add and
        /// remove accessors.
        /// </summary>
        private ProgressChangedEventHandler progressChangedHandler;
        private EventHandler progressCompletedHandler;
        /// <summary>
        /// A null logger or strategy list is skipped; the logger is registered under its own Key().
        /// </summary>
        public Context(Logger DefaultLogger, StrategyList strategies) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            if (DefaultLogger != null) {
                GetLoggers().Add(DefaultLogger.Key(), DefaultLogger);
            }
            if (strategies != null) {
                foreach (Strategy strategy in strategies.strategies) {
                    GetStrategies().Add(strategy.Key, strategy);
                }
            }
        }
        /// <summary>
        /// Empty context with the SQL Server dialect and no catalogs, declarations or loggers.
        /// </summary>
        public Context() {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
        }
        /// <summary>
        /// Sustituciones is still null here, so the file is parsed as it is read.
        /// </summary>
        public Context(FileInfo fi) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            sourceFile = fi;
            LoadFile(fi);
        }
        /// <summary>
        /// Every file is read and joined with a fixed separator, then parsed as one declaration
        /// script, so a declaration cannot span two files only by accident of order.
        /// </summary>
        public Context(IEnumerable<FileInfo> files) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            LoadDeclarations(ReadConcatenated(files));
        }
        /// <summary>
        /// The downloaded text is parsed directly as declarations, with no replacements applied.
        /// </summary>
        public Context(Uri uri) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            LoadDeclarations(ExtensionesDeUri.DownloadString(uri));
        }
        /// <summary>
        /// Sustituciones is assigned before LoadFile, so the file text is rewritten before parsing;
        /// in the other order the raw text would be parsed.
        /// </summary>
        public Context(IEnumerable<IReplacement> sustituciones, FileInfo fi) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            Sustituciones = sustituciones;
            sourceFile = fi;
            LoadFile(fi);
        }
        /// <summary>
        /// The catalogs are copied into the context's own list, so later changes to cats are not
        /// seen; a null sequence makes AddRange throw.
        /// </summary>
        public Context(IEnumerable<ICatalogo> cats) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            catalogs.AddRange(cats);
        }
        /// <summary>
        /// The catalog is added as given, with no null check.
        /// </summary>
        public Context(ICatalogo cat) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            catalogs.Add(cat);
        }
        /// <summary>
        /// The text is parsed as declarations directly; no replacements are applied.
        /// </summary>
        public Context(string declarations) {
            this.SqlDialect = Sydadex.Sql.SqlDialect.SQLServer;
            SetStrategies(new Dictionary<string, Strategy>());
            SetDeclaredTables(new Dictionary<string, DeclareTableStm>());
            SetLoggers(new Dictionary<string, Logger>());
            SetNamedDataSources(new Dictionary<string, TempTableDeclaration>());
            catalogs = new List<ICatalogo>();
            fileTrees = new List<TermExpression>();
            LoadDeclarations(declarations);
        }
        public SqlDialect SqlDialect {
            get {
                return sqlDialect;
            }
            set {
                sqlDialect = value;
            }
        }
        public IEnumerable<IReplacement> Sustituciones {
            get {
                return replacements;
            }
            set {
                replacements = value;
            }
        }
        internal Dictionary<string, Strategy> GetStrategies() {
            return strategies;
        }
        internal void SetStrategies(Dictionary<string, Strategy> value) {
            strategies = value;
        }
        internal Dictionary<string, DeclareTableStm> GetDeclaredTables() {
            return declaredTables;
        }
        internal void SetDeclaredTables(Dictionary<string, DeclareTableStm> value) {
            declaredTables = value;
        }
        internal Dictionary<string, Logger> GetLoggers() {
            return loggers;
        }
        internal void SetLoggers(Dictionary<string, Logger> value) {
            loggers = value;
        }
        internal Dictionary<string, TempTableDeclaration> GetTableDeclarations() {
            return namedDataSources;
        }
        internal void SetNamedDataSources(Dictionary<string, TempTableDeclaration> value) {
            namedDataSources = value;
        }
        /// <summary>
        /// ToList returns a snapshot, so declarations added later do not appear in it.
        /// </summary>
        public IEnumerable<DeclareTableStm> DeclaredTables() {
            return GetDeclaredTables().Values.ToList();
        }
        /// <summary>
        /// Returns the live list, so it reflects later AddCatalogo calls.
        /// </summary>
        public IEnumerable<ICatalogo> Catalogos() {
            return catalogs;
        }
        /// <summary>
        /// Keeps the file trees that are not parameter values, as a snapshot.
        /// </summary>
        public IEnumerable<IFilesTree> DeclaratedFile() {
            return fileTrees.Where(new Func<TermExpression, bool>(IsDeclaratedFile)).ToList();
        }
        private void LoadFile(FileInfo file) {
            LoadDeclarations(ReadSubstitutedFile(file));
        }
        /// <summary>
        /// A declaration script may not produce output SQL: any SQL sentence raises QueryException.
        /// Every sub-instruction is then cast to DeclarationStm, so a non-declaration instruction
        /// fails with InvalidCastException.
        /// </summary>
        internal IEnumerable<DeclarationStm> ParseDeclarations(string declarations) {
            Programa program = (Programa)ParseScript(declarations);
            if (program.SentenciasSQL().Count() != 0) {
                throw new QueryException(Messages.cqf(-594363930));
            }
            return program.SubInstrucciones().Select(new Func<IInstruccion, DeclarationStm>(ToDeclaration)).ToList();
        }
        /// <summary>
        /// Parse errors and non-declaration sentences surface here as exceptions, so the
        /// constructors that load text fail on bad input.
        /// </summary>
        private void LoadDeclarations(string declarations) {
            ParseDeclarations(declarations);
        }
        /// <summary>
        /// Both names are normalized with ToIdentifierInvariant and compared binary; with no match
        /// it returns null, and two catalogs that normalize to the same name make SingleOrDefault
        /// throw.
        /// </summary>
        public ICatalogo GetCatalogo(string nombre) {
            return Catalogos().Where(catalog => Operators.CompareString(ExtensionesDeString.ToIdentifierInvariant(catalog.Name), ExtensionesDeString.ToIdentifierInvariant(nombre), false) == 0).SingleOrDefault();
        }
        /// <summary>
        /// There is no duplicate check, so adding a catalog whose name normalizes like an existing
        /// one makes later GetCatalogo calls for that name throw.
        /// </summary>
        public void AddCatalogo(ICatalogo cat) {
            catalogs.Add(cat);
        }
        /// <summary>
        /// Matching works as in GetCatalogo; every stored tree must be an IFilesTree, or the cast
        /// throws.
        /// </summary>
        internal TermExpression FileTree(FileTreeKey key) {
            return fileTrees.Where(tree => Operators.CompareString(ExtensionesDeString.ToIdentifierInvariant(((IFilesTree)tree).Name), ExtensionesDeString.ToIdentifierInvariant(key.Name), false) == 0).SingleOrDefault();
        }
        /// <summary>
        /// Appends without checking for a tree of the same name.
        /// </summary>
        internal void FileTree(TermExpression tree) {
            fileTrees.Add(tree);
        }
        /// <summary>
        /// The logger whose isRoot flag is set; null when there is none, and an exception when
        /// there are two.
        /// </summary>
        internal Logger FindDefaultLogger() {
            return GetLoggers().Values.Where(new Func<Logger, bool>(IsDefaultLogger)).SingleOrDefault();
        }
        public string Parse(string sydadexSQl) {
            Programa programa = (Programa)ParseScript(sydadexSQl);
            return programa.SQL();
        }
        /// <summary>
        /// Returns null when the one sentence is not a select; ParseSingleSentence already throws
        /// when there is not exactly one sentence.
        /// </summary>
        public string ParseSelect(string sydadexSQl) {
            SelectStm select = ParseSingleSelect(sydadexSQl);
            if (select != null) {
                return select.SQL();
            }
            return null;
        }
        public IEnumerable<string> ParseSentencias(FileInfo @file) {
            return ParseSentencias(new FileInfo[] { @file });
        }
        public IEnumerable<string> ParseSentencias(IEnumerable<FileInfo> files) {
            return ParseSentencias(ReadConcatenated(files));
        }
        /// <summary>
        /// The SQL sentences that the script translates to, in order.
        /// </summary>
        public IEnumerable<string> ParseSentencias(string sydadexSql) {
            return ParseScript(sydadexSql).SentenciasSQL();
        }
        public event ProgressChangedEventHandler ProgressChanged {
            // Synchronized locks the instance, so concurrent subscribe and unsubscribe calls do
            // not lose handlers.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                progressChangedHandler = (ProgressChangedEventHandler)Delegate.Combine(progressChangedHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                progressChangedHandler = (ProgressChangedEventHandler)Delegate.Remove(progressChangedHandler, value);
            }
        }
        public event EventHandler ProgressCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                progressCompletedHandler = (EventHandler)Delegate.Combine(progressCompletedHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                progressCompletedHandler = (EventHandler)Delegate.Remove(progressCompletedHandler, value);
            }
        }
        public string ParseAndConcatenate(FileInfo @file) {
            return ParseAndConcatenate(new FileInfo[] { @file });
        }
        public string ParseAndConcatenate(IEnumerable<FileInfo> files) {
            // A fixed text is appended after the joined sentences, so even a script with no
            // sentences yields that text.
            return string.Join(Messages.cqf(-594364115), ParseSentencias(files)) + Messages.cqf(-594364068);
        }
        public void ParseAndSave(IEnumerable<FileInfo> files, FileInfo destination) {
            // The false argument overwrites the destination instead of appending to it.
            FileSystemHost.Computer().FileSystem.WriteAllText(destination.FullName, ParseAndConcatenate(files), false);
        }
        public IInstruccion ParseScript(IEnumerable<FileInfo> files) {
            return ParseFromSource(new NodeBuilder(files));
        }
        public IInstruccion ParseScript(string sydadexSql) {
            return ParseFromSource(new NodeBuilder(sydadexSql));
        }
        /// <summary>
        /// Empty input yields an empty program, and Accept wraps the statement list of the last
        /// reduced token. A syntax or lexical error raises SyntaxErrorException, and any other
        /// state raises QueryException; both carry the builder's message buffer.
        /// </summary>
        private IInstruccion ParseFromSource(NodeBuilder builder) {
            ParseState state = builder.ParseScript();
            switch (state) {
            case ParseState.Empty:
                return new Programa(this, new SqlStatementList());
            case ParseState.Accept:
                return new Programa(this, (SqlStatementList)builder.LastReducedToken().Value);
            }
            if (state == ParseState.SyntaxError || state == ParseState.LexicalError) {
                throw new SyntaxErrorException(builder.Sb.ToString());
            }
            throw new QueryException(builder.Sb.ToString());
        }
        public IInstruccion ParseScript(FileInfo fi) {
            return ParseScript(new FileInfo[] { fi });
        }
        public SqlStm ParseSingleSentence(string CommandText) {
            // Every occurrence of one fixed text is rewritten to another before parsing. Single()
            // then throws unless the script holds exactly one instruction.
            CommandText = CommandText.Replace(Messages.cqf(-594364087), Messages.cqf(-594364036));
            return (SqlStm)ParseScript(CommandText).SubInstrucciones().Single();
        }
        public SelectStm ParseSingleSelect(string sydadexSql) {
            return ParseSingleSentence(sydadexSql).SentenciaSelect();
        }
        /// <summary>
        /// The query is built in a fresh QueryContext under the result name nombreResultado.
        /// </summary>
        public ISql ParseSingleSelect(string sydadexSql, string nombreResultado) {
            SelectStm select = ParseSingleSentence(sydadexSql).SentenciaSelect();
            if (select != null) {
                return select.BuildSelectQuery(new QueryContext(), nombreResultado);
            }
            return null;
        }
        /// <summary>
        /// True only when parsing succeeds and the sentence type is Union; any exception gives
        /// false. The throwaway context has no declarations or catalogs.
        /// </summary>
        public static bool IsValidSelect(string SydadexSql) {
            try {
                Context context = new Context();
                return context.ParseSingleSentence(SydadexSql).Type == InstructionType.Union;
            } catch (Exception) {
                return false;
            }
        }
        internal string ReadConcatenated(IEnumerable<FileInfo> files) {
            // Each file has the replacements applied, and ToList reads all of them before the
            // join.
            List<string> contents = files.Select(new Func<FileInfo, string>(ReadFileContent)).ToList();
            return string.Join(Messages.cqf(-594366533), contents);
        }
        internal string ReadSubstitutedFile(FileInfo file) {
            return AplicarSustituciones(ExtensionesDeFileInfo.ReadAllText(file));
        }
        /// <summary>
        /// Runs every rule in order, pass after pass, until a pass leaves the text unchanged or ten
        /// passes are done. For example, with rules B→C then A→B, "A" gives "B" in pass 1, "C" in
        /// pass 2, and an unchanged pass 3 stops the loop. A rule X→XX would stop at the cap.
        /// </summary>
        public string AplicarSustituciones(string cadena) {
            string result = cadena;
            if (Sustituciones != null) {
                int passes = 0;
                string previous;
                do {
                    previous = result;
                    passes = checked(passes + 1);
                    foreach (IReplacement replacement in Sustituciones) {
                        result = replacement.Replace(result);
                    }
                } while (Operators.CompareString(previous, result, false) != 0 && passes != 10);
            }
            return result;
        }
        private static bool IsDeclaratedFile(TermExpression tree) {
            return !tree.IsParameterValue();
        }
        private static DeclarationStm ToDeclaration(IInstruccion instruction) {
            return (DeclarationStm)instruction;
        }
        private static bool IsDefaultLogger(Logger logger) {
            return logger.isRoot;
        }
        private string ReadFileContent(FileInfo file) {
            return ReadSubstitutedFile(file);
        }
    }
    /// <summary>
    /// Thrown, for example, by DatasourceBase.Name; the four constructors follow the usual
    /// exception pattern, including deserialization.
    /// </summary>
    public class SydadexException : Exception {
        public SydadexException() {
        }
        public SydadexException(string message) : base(message) {
        }
        public SydadexException(string message, Exception innerException) : base(message, innerException) {
        }
        protected SydadexException(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) {
        }
    }
}
