/*
 * Splits a dotted schema name on '.' to derive its parts; inside a subquery a qualified name
 * yields only its final part, and otherwise the base class decides.
 */
using System;
using System.Linq;

namespace Sydadex.Sql {
    internal sealed class SchemaIdentifier: CommentTarget {
        public SchemaIdentifier(string name): base(IdentifierType.Schema, name) { }

        public override bool IsQualified() {
            return NombreCompleto.Split('.').Count() != 1;
        }

        public override string SchemaName() {
            if (IsQualified()) {
                // Returns the second-to-last part: for "db.dbo" the reversed parts are dbo, db,
                // giving "db".
                return NombreCompleto.Split('.').Reverse().ElementAt(1);
            } else {
                return NombreCompleto;
            }
        }

        internal override string LastNamePart(QueryContext context) {
            if (context.IsSubquery() & IsQualified()) {
                return NombreCompleto.Split('.').Last();
            } else {
                return base.LastNamePart(context);
            }
        }

    }
}
