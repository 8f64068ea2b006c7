using System;
using System.Runtime.Serialization;

namespace Sydadex.Sql {
    /// <summary>An error in a Sydadex SQL query or script: it can't be parsed or translated.</summary>
    [Serializable()]
    public class QueryException : SydadexException {
        public QueryException() {
        }

        public QueryException(string message) : base(message) {
        }

        public QueryException(string message, Exception innerException) : base(message, innerException) {
        }

        protected QueryException(SerializationInfo info, StreamingContext context) : base(info, context) {
        }
    }

    /// <summary>A query or script that breaks the rules of the language (a token or a construction the grammar doesn't know).</summary>
    [Serializable()]
    public class SyntaxErrorException : QueryException {
        public SyntaxErrorException(string message) : base(message) {
        }
    }
}
