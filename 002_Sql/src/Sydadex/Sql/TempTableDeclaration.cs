/*
 * Declares a table variable inside a batch. It registers itself by upper-cased name in the
 * context's table declarations during initialisation, so a second declaration with the same name
 * fails. Outside subqueries it renders as a multi-line DECLARE. Helpers return the first column
 * marked primary, required or flagged, and the option texts.
 */
using System;
using System.Text;
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql
{
    /// <summary>
    /// Clase que representa la declaración de una tabla para almacenar valores en un lote de
    /// instrucciones
    /// </summary>
    internal sealed class TempTableDeclaration : DeclarationStm
    {
        /// <summary>
        /// May be null; the name then reads as an empty string.
        /// </summary>
        private readonly TableNameNode tableName;
        private ColumnDefinitionList columns;
        /// <summary>
        /// Option nodes rendered after the VALUE marker and returned by GetOptionNames.
        /// </summary>
        private ColumnConstraint options;
        /// <summary>
        /// Supplies the alias and, through Target, the value passed to the base declaration.
        /// </summary>
        private Clause clause;

        /// <summary>
        /// Referencia de la tabla que se esta creando en el programa
        /// </summary>
        public TempTableDeclaration(TableNameNode tbl, ColumnDefinitionList cols, Clause tbl2, ColumnConstraint cols2) : base(InstructionType.DeclareTimeTable, tbl2.Target)
        {
            tableName = tbl;
            columns = cols;
            clause = tbl2;
            options = cols2;
        }

        /// <summary>
        /// Nombre de la tabla añadida en la clausula "AS"
        /// </summary>
        public string GetIdentifier()
        {
            return clause.GetAlias();
        }

        /// <summary>
        /// Nombre de la tabla especificada en la clausula TABLE
        /// </summary>
        public string GetTableName()
        {
            if (tableName == null)
            {
                return string.Empty;
            }
            else
            {
                return tableName.SQL();

            }
        }

        protected internal override void Inicializar()
        {
            // Keys are upper-cased, so names differing only in case collide; two unnamed
            // declarations both use the empty key and collide too.
            if (Context.GetTableDeclarations().ContainsKey(GetTableName().ToUpperInvariant()))
            {
                throw new QueryException(StringUtils.Format(Strings.OBJECT_X_HAS_ALREADY_BEEN_DECLARED, GetTableName()));
            }
            Context.GetTableDeclarations().Add(GetTableName().ToUpperInvariant(), this);
        }

        internal override string ToSql(QueryContext c)
        {
            // Inside a subquery the declaration produces no text.
            if (c.IsSubquery())
            {
                return string.Empty;
            }
            StringBuilder strSQL = new StringBuilder();
            // Output order is DECLARE with optional name, AS_TABLE, indented columns, the AS
            // clause, then VALUE with the comma-joined options.
            strSQL.AppendLine(Strings.DECLARE + (tableName == null ? string.Empty : Strings.SPACE + tableName.RenderSql(c)));
            strSQL.AppendLine(Strings.AS_TABLE);
            strSQL.AppendLine(columns.RenderSql(c).Tabulado());
            strSQL.AppendLine(Strings.AS + Strings.SPACE + clause.RenderSql(c));
            strSQL.AppendLine(Strings.VALUE + Strings.SPACE + string.Join(Strings.LIST_SEPARATOR, from H in options.GetNodes() select H.RenderSql(c)));
            return strSQL.ToString();
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return this.TrimNodesList(tableName, columns, clause, options);
        }

        public string GetPrimaryName()
        {
            // Returns null when no column is marked primary; only the first marked column is used.
            return (from N in columns.GetNodes() where N.IsPrimary() select N.GetName()).FirstOrDefault();
        }

        public string GetRequiredName()
        {
            return (from N in columns.GetNodes() where N.IsRequired() select N.GetName()).FirstOrDefault();
        }

        public string GetFlaggedName()
        {
            return (from N in columns.GetNodes() where N.IsFlagged() select N.GetName()).FirstOrDefault();
        }

        public IEnumerable<string> GetOptionNames()
        {
            // Materialised so callers get a fixed list of the option texts.
            return (from C in options.GetNodes() select C.SQL()).ToList();
        }
    }
}
