/*
 * Script node for a named logger declaration. It holds a key, a parameter list, four optional
 * script clauses, and whether it is a root logger, rendered "on Server", or a debug logger,
 * rendered "for Debug". Inicializar registers it in the context's logger table under its key.
 * ToSql writes the declaration back as "declare logger" text and writes nothing inside a subquery.
 */
using System.Collections.Generic;
using Sydadex.Sql;

namespace Sydadex.Sql
{
    public class Logger : ScriptNode
    {
        // Fields
        private readonly Identifier2 m_Key;

        private readonly FromSelectNode m_Parametros;

        internal readonly ScriptClause prologue;

        internal readonly ScriptClause epilogue;

        internal readonly ScriptClause onEnter;

        internal readonly ScriptClause onExit;

        /// <summary>
        /// The constructor always overwrites this initial value.
        /// </summary>
        internal readonly bool isRoot = true;

        // Methods
        internal Logger(Identifier2 key, FromSelectNode parametros, ScriptClause prologue, ScriptClause onEnter, ScriptClause onExit, ScriptClause epilogue, bool isRoot)
        {
            this.m_Key = key;
            this.m_Parametros = parametros;
            this.prologue = prologue;
            this.epilogue = epilogue;
            this.onEnter = onEnter;
            this.onExit = onExit;
            this.isRoot = isRoot;
        }

        /// <summary>
        /// Only the enter and exit clauses count; the prologue and epilogue do not.
        /// </summary>
        public bool IncluirLogInstruciones()
        {
            return ((onEnter != null) | (onExit != null));
        }

        public string Key()
        {
            return m_Key.GetName();
        }

        internal IEnumerable<SourceNode> GetEntries()
        {
            return (IEnumerable<SourceNode>)m_Parametros.GetChildNodes();
        }

        /// <summary>
        /// A duplicate key is checked first. Then a root logger is refused once the context already
        /// has a default logger. The logger is added only when both checks pass.
        /// </summary>
        protected internal override void Inicializar()
        {
            if (this.Context.GetLoggers().ContainsKey(this.Key()))
            {
                throw new QueryException(StringUtils.Format("Ya existe un Logger con la clave {0}. Por favor utilice otra clave.", this.Key()));
            }
            if (isRoot && this.Context.FindDefaultLogger() != null)
            {
                throw new QueryException(StringUtils.Format("No se puede crear un {0} de carga a memoria DESPUES de haver pedido un dataSource. Cree el Logger antes de pedir el DS, y utilice Create Logger [Nombre] For Debuger.", this.Context.FindDefaultLogger().Key()));
            }
            this.Context.GetLoggers().Add(this.Key(), this);
        }

        internal override string ToSql(QueryContext c)
        {
            if (c.IsSubquery())
            {
                return string.Empty;
            }
            string text;
            if (!isRoot)
            {
                text = "for Debug";
            }
            else
            {
                text = "on Server";
            }
            string forDebug = text;
            System.Text.StringBuilder stringBuilder = new System.Text.StringBuilder();
            // The "with" part is written only for a non-empty parameter list, so key X as a root
            // logger without parameters gives "declare logger X on Server".
            if ((this.m_Parametros).Count == 0)
            {
                stringBuilder.AppendLine(string.Format("declare logger {0} {1}",this.m_Key.Render(c),forDebug));
            }
            else
            {
                stringBuilder.AppendLine(string.Format("declare logger {0} {1} with {2}", m_Key.Render(c), forDebug, m_Parametros.Render(c)));
            }

            // The clauses are rendered one per line in the order prologue, enter, exit, epilogue,
            // which differs from the order in GetChildNodes.
            if ((this.prologue) != null)
            {
                stringBuilder.AppendLine(prologue.Render(c));
            }
            if ((this.onEnter) != null)
            {
                stringBuilder.AppendLine(onEnter.Render(c));
            }
            if ((this.onExit) != null)
            {
                stringBuilder.AppendLine(onExit.Render(c));
            }
            if ((this.epilogue) != null)
            {
                stringBuilder.AppendLine(epilogue.Render(c));
            }
            return stringBuilder.ToString();
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return this.TrimNodesList(new object[]
	        {
		        this.m_Key,
		        this.m_Parametros,
		        this.prologue,
		        this.epilogue,
		        this.onEnter,
		        this.onExit
	        });
        }
    }
}
