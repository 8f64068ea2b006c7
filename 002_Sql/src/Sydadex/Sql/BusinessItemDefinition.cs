/*
 * Wraps one business item, held as exactly one of a column expression, a composite predicate or an
 * option list, and renders it as SQL. The constructor picks the slot from the runtime type of the
 * node it is given. ToSql and BusinessItemSydadexSql then test the slots in the same order.
 */
using System;
using System.Collections.Generic;

namespace Sydadex.Sql
{
    public class BusinessItemDefinition : ScriptNode
    {
        private readonly ColumnExpression expression;

        private readonly CompositePredicate predicate;

        internal readonly OptionList optionList;

        public BusinessItemDefinition(ScriptNode data)
        {
            // Type tests run in order, so the first match wins; any other node type throws
            // NotSupportedException and no object is built.
            if (data is ColumnExpression)
            {
                this.expression = (ColumnExpression)data;
            }
            else if (data is CompositePredicate)
            {
                this.predicate = (CompositePredicate)data;
            }
            else
            {
                if (!(data is OptionList))
                {
                    throw new NotSupportedException();
                }
                this.optionList = (OptionList)data;
            }
        }

        internal override string ToSql(QueryContext c)
        {
            if (this.expression != null)
            {
                return this.expression.ToSql(c).EnUnaLinea();
            }
            if (this.HasPredicate())
            {
                // Predicates get a fixed prefix in front of their single-line SQL, while
                // expressions get none.
                return Messages.cqf(-594367438) + this.predicate.ToSql(c).EnUnaLinea();
            }
            if (this.optionList != null)
            {
                return this.optionList.ToSql(c);
            }
            throw new NotSupportedException();
        }

        internal bool HasPredicate()
        {
            return !(this.predicate == null);
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return base.TrimNodesList(new object[]
            {
                this.expression,
                this.predicate,
                this.optionList
            });
        }

        public string BusinessItemSydadexSql()
        {
            QueryContext c;
            // Uses its own context in SqlOptions.None mode. Unlike ToSql, it adds no prefix to
            // predicates and throws for an option list.
            QueryContext context = new QueryContext();
            context.SetMode(SqlOptions.None);
            c = context;
            string result;
            if (this.expression != null)
            {
                result = this.expression.ToSql(c).EnUnaLinea();
            }
            else
            {
                if (this.predicate == null)
                {
                    throw new NotSupportedException();
                }
                result = this.predicate.ToSql(c).EnUnaLinea();
            }
            return result;
        }
    }
}
